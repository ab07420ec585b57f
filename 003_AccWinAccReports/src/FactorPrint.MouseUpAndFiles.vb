' Lets the user lay out a printed invoice by dragging on the paper panel, and stores, picks and
' reloads layout definitions. A mouse release turns the drag distance from screen pixels into
' layout units and shifts one or more of ActiveFactor's locations, widths or heights, chosen by
' ActiveItem; SetLocations then redraws. Two menus are rebuilt each time they open: one lists the
' rows of dsDefinition, the other lists the .pdef files in DefFilePath. Choosing an entry, or
' pressing the load button, puts the layout text into FormDefinition, and the redraw calls follow
' after it. The handlers share these fields: MouseDownStart, whose X of zero means no drag is in
' progress; ActiveItem and ActiveFactor; FormDefinition; MainRow; and miNewDef, which is reused as
' a scratch variable for every menu item created here.
Imports System.ComponentModel
Imports AccWin.AccTools
Imports AccWin.AccTools.AccTypes
Imports AccWinData
Imports AccWinData.dsFactor
Imports FenletorCtrl
Imports FenletorLib
Imports Telerik.WinControls
Partial Public Class FactorPrint
    Inherits BaseFormRad
#Region "Declares"
#End Region
    Partial Public Class RowComparer
        Inherits Comparer(Of AccWinData.dsFactor.ViwAccFactorDetailRow)
    End Class
    ''' <summary>
    ''' Ends a drag that the mouse-down handler began by recording MouseDownStart. A plain left
    ''' release applies the offset to the selected item. Any other button cancels the drag.
    ''' </summary>
    Private Sub pnlPaper_MouseUp(sender As Object, e As MouseEventArgs) Handles pnlPaper.MouseUp
        ' An X of zero marks that no drag is pending, so a release without a recorded press does
        ' nothing.
        If MouseDownStart.X = 0 Then
            Return
        End If
        ' A right or middle release clears the pending drag and redraws the items where they
        ' already were.
        If e.Button <> MouseButtons.Left Then
            MouseDownStart.X = 0
            SetLocations()
            Return
        End If
        ' A double click moves nothing, and the recorded start point stays set for the next
        ' release.
        If e.Clicks > 1 Then
            Return
        End If
        ' The status strip shows the raw pixel offset (release minus press) before it is scaled.
        tspInfo.Text = "X:" & e.Location.X - MouseDownStart.X & "   Y:" & e.Location.Y - MouseDownStart.Y
        ' The offset is press minus release, so its sign is the reverse of the status text. It is
        ' divided by DPM and by the zoom, then rounded by CInt (banker's rounding). Example: press
        ' X 300, release X 260, DPM 4, ZoomRatio 1 gives 40 / 4 / 1 = 10. At ZoomRatio 2 it gives
        ' 5.
        Dim MovePoint As Point = New Point(CInt((MouseDownStart.X - e.Location.X) / DPM / ZoomRatio), CInt((MouseDownStart.Y - e.Location.Y) / DPM / ZoomRatio))
        ' A drag shorter than half a layout unit rounds to zero. The method returns before the
        ' start point is cleared, so the drag stays pending.
        If MovePoint.X = 0 AndAlso MovePoint.Y = 0 Then
            Return
        End If
        ' Both coordinates are cleared before anything is moved, so an early return below still
        ' ends the drag.
        MouseDownStart.X = 0
        MouseDownStart.Y = 0
        ' Nothing is moved in the designer, or when no item has been hit.
        If DesignMode OrElse ActiveItem = ActiveItems.None Then
            Return
        End If
        ' Each case passes MoveLocation the ActiveFactor member that belongs to the selected item.
        ' Point members get the full offset. Column-width and row-height members get only the X or
        ' Y part.
        Select Case ActiveItem
            ' Dragging the buyer block moves its caption and every buyer field and label by the
            ' same offset, so they keep their places relative to each other.
            Case ActiveItems.Buyer
                MoveLocation(ActiveFactor.BuyerLoc, MovePoint)
                MoveLocation(ActiveFactor.BuyerAddressLoc, MovePoint)
                MoveLocation(ActiveFactor.BuyerAddressLblLoc, MovePoint)
                MoveLocation(ActiveFactor.BuyerEmailLoc, MovePoint)
                MoveLocation(ActiveFactor.BuyerEmailLblLoc, MovePoint)
                MoveLocation(ActiveFactor.BuyerFaxLoc, MovePoint)
                MoveLocation(ActiveFactor.BuyerFaxLblLoc, MovePoint)
                MoveLocation(ActiveFactor.BuyerFinancialCodeLoc, MovePoint)
                MoveLocation(ActiveFactor.BuyerFinancialCodeLblLoc, MovePoint)
                MoveLocation(ActiveFactor.BuyerTelLoc, MovePoint)
                MoveLocation(ActiveFactor.BuyerTelLblLoc, MovePoint)
                MoveLocation(ActiveFactor.BuyerTitleLoc, MovePoint)
                MoveLocation(ActiveFactor.BuyerTitleLblLoc, MovePoint)
                MoveLocation(ActiveFactor.BuyerWebLoc, MovePoint)
                MoveLocation(ActiveFactor.BuyerWebLblLoc, MovePoint)
                MoveLocation(ActiveFactor.BuyerShenasLoc, MovePoint)
                MoveLocation(ActiveFactor.BuyerShenasLblLoc, MovePoint)
                MoveLocation(ActiveFactor.BuyerPostiLoc, MovePoint)
                MoveLocation(ActiveFactor.BuyerPostiLblLoc, MovePoint)
            Case ActiveItems.BuyerAddress
                MoveLocation(ActiveFactor.BuyerAddressLoc, MovePoint)
            Case ActiveItems.BuyerAddressLbl
                MoveLocation(ActiveFactor.BuyerAddressLblLoc, MovePoint)
            Case ActiveItems.BuyerEmail
                MoveLocation(ActiveFactor.BuyerEmailLoc, MovePoint)
            Case ActiveItems.BuyerEmailLbl
                MoveLocation(ActiveFactor.BuyerEmailLblLoc, MovePoint)
            Case ActiveItems.BuyerFax
                MoveLocation(ActiveFactor.BuyerFaxLoc, MovePoint)
            Case ActiveItems.BuyerFaxLbl
                MoveLocation(ActiveFactor.BuyerFaxLblLoc, MovePoint)
            Case ActiveItems.BuyerFinancialCode
                MoveLocation(ActiveFactor.BuyerFinancialCodeLoc, MovePoint)
            Case ActiveItems.BuyerFinancialCodeLbl
                MoveLocation(ActiveFactor.BuyerFinancialCodeLblLoc, MovePoint)
            Case ActiveItems.BuyerSign
                MoveLocation(ActiveFactor.BuyerSignLoc, MovePoint)
            Case ActiveItems.BuyerTel
                MoveLocation(ActiveFactor.BuyerTelLoc, MovePoint)
            Case ActiveItems.BuyerTelLbl
                MoveLocation(ActiveFactor.BuyerTelLblLoc, MovePoint)
            Case ActiveItems.BuyerTitle
                MoveLocation(ActiveFactor.BuyerTitleLoc, MovePoint)
            Case ActiveItems.BuyerTitleLbl
                MoveLocation(ActiveFactor.BuyerTitleLblLoc, MovePoint)
            Case ActiveItems.BuyerWeb
                MoveLocation(ActiveFactor.BuyerWebLoc, MovePoint)
            Case ActiveItems.BuyerWebLbl
                MoveLocation(ActiveFactor.BuyerWebLblLoc, MovePoint)
            Case ActiveItems.BuyerShenas
                MoveLocation(ActiveFactor.BuyerShenasLoc, MovePoint)
            Case ActiveItems.BuyerShenasLbl
                MoveLocation(ActiveFactor.BuyerShenasLblLoc, MovePoint)
            Case ActiveItems.BuyerPosti
                MoveLocation(ActiveFactor.BuyerPostiLoc, MovePoint)
            Case ActiveItems.BuyerPostiLbl
                MoveLocation(ActiveFactor.BuyerPostiLblLoc, MovePoint)
            Case ActiveItems.DateOf
                MoveLocation(ActiveFactor.DateLoc, MovePoint)
            Case ActiveItems.DateOfLbl
                MoveLocation(ActiveFactor.DateLblLoc, MovePoint)
            Case ActiveItems.Description
                MoveLocation(ActiveFactor.DescriptionLoc, MovePoint)
            Case ActiveItems.DescriptionLbl
                MoveLocation(ActiveFactor.DescriptionLblLoc, MovePoint)
            ' The line cases change a column's width using only the horizontal offset; the
            ' vertical part of the drag is dropped.
            Case ActiveItems.DescriptionLine
                MoveLocation(ActiveFactor.DescriptionWidth, MovePoint.X)
            ' Row heights, such as the detail header here and ItemHeight below, use only the
            ' vertical offset.
            Case ActiveItems.DetailTitleHeight
                MoveLocation(ActiveFactor.DetailTitleHeight, MovePoint.Y)
            Case ActiveItems.Avarez
                MoveLocation(ActiveFactor.AvarezLoc, MovePoint)
            Case ActiveItems.AvarezLbl
                MoveLocation(ActiveFactor.AvarezLblLoc, MovePoint)
            Case ActiveItems.Haml
                MoveLocation(ActiveFactor.HamlLoc, MovePoint)
            Case ActiveItems.HamlLbl
                MoveLocation(ActiveFactor.HamlLblLoc, MovePoint)
            Case ActiveItems.PrePay
                MoveLocation(ActiveFactor.PrePayLoc, MovePoint)
            Case ActiveItems.PrePayLbl
                MoveLocation(ActiveFactor.PrePayLblLoc, MovePoint)
            Case ActiveItems.Discont
                MoveLocation(ActiveFactor.DiscontLoc, MovePoint)
            Case ActiveItems.DiscontLbl
                MoveLocation(ActiveFactor.DiscontLblLoc, MovePoint)
            Case ActiveItems.DiscontTotal
                MoveLocation(ActiveFactor.DiscontTotalLoc, MovePoint)
            Case ActiveItems.DiscontTotalLbl
                MoveLocation(ActiveFactor.DiscontTotalLblLoc, MovePoint)
            Case ActiveItems.ItemHeight
                MoveLocation(ActiveFactor.ItemHeight, MovePoint.Y)
            Case ActiveItems.Logo
                MoveLocation(ActiveFactor.LogoLoc, MovePoint)
            ' The margin is moved with the full point offset, like any other located item.
            Case ActiveItems.Margin
                MoveLocation(ActiveFactor.Margin, MovePoint)
            Case ActiveItems.NetPriceLine
                MoveLocation(ActiveFactor.NetPriceWidth, MovePoint.X)
            Case ActiveItems.ZowjKolLine
                MoveLocation(ActiveFactor.ZowjKolWidth, MovePoint.X)
            Case ActiveItems.ZowjInUnitLine
                MoveLocation(ActiveFactor.ZowjInUnitLineWidth, MovePoint.X)
            Case ActiveItems.WidthLine
                MoveLocation(ActiveFactor.WidthWidth, MovePoint.X)
            Case ActiveItems.LenghtLine
                MoveLocation(ActiveFactor.LenghtWidth, MovePoint.X)
            Case ActiveItems.HeighLine
                MoveLocation(ActiveFactor.HeighWidth, MovePoint.X)
            Case ActiveItems.Number
                MoveLocation(ActiveFactor.NumberLoc, MovePoint)
            Case ActiveItems.NumberLbl
                MoveLocation(ActiveFactor.NumberLblLoc, MovePoint)
            Case ActiveItems.TaxStatusLbl
                MoveLocation(ActiveFactor.TaxStatusLblLoc, MovePoint)
            Case ActiveItems.TaxStatus
                MoveLocation(ActiveFactor.TaxStatusLoc, MovePoint)
            Case ActiveItems.TaxidLbl
                MoveLocation(ActiveFactor.TaxidLblLoc, MovePoint)
            Case ActiveItems.Taxid
                MoveLocation(ActiveFactor.TaxidLoc, MovePoint)
            Case ActiveItems.IrTaxidLbl
                MoveLocation(ActiveFactor.IrTaxidLblLoc, MovePoint)
            Case ActiveItems.IrTaxid
                MoveLocation(ActiveFactor.IrTaxidLoc, MovePoint)
            Case ActiveItems.IrTaxNumLbl
                MoveLocation(ActiveFactor.IrTaxNumLblLoc, MovePoint)
            Case ActiveItems.IrTaxNum
                MoveLocation(ActiveFactor.IrTaxNumLoc, MovePoint)
            Case ActiveItems.TaxRefLbl
                MoveLocation(ActiveFactor.TaxRefLblLoc, MovePoint)
            Case ActiveItems.TaxRef
                MoveLocation(ActiveFactor.TaxRefLoc, MovePoint)
            Case ActiveItems.TaxFormTypeLbl
                MoveLocation(ActiveFactor.TaxFormTypeLblLoc, MovePoint)
            Case ActiveItems.TaxFormType
                MoveLocation(ActiveFactor.TaxFormTypeLoc, MovePoint)
            Case ActiveItems.TolidAzLbl
                MoveLocation(ActiveFactor.TolidAzLblLoc, MovePoint)
            Case ActiveItems.TolidAz
                MoveLocation(ActiveFactor.TolidAzLoc, MovePoint)
            Case ActiveItems.TolidLbl
                MoveLocation(ActiveFactor.TolidLblLoc, MovePoint)
            Case ActiveItems.Tolid
                MoveLocation(ActiveFactor.TolidLoc, MovePoint)
            Case ActiveItems.Payable
                MoveLocation(ActiveFactor.PayableLoc, MovePoint)
            Case ActiveItems.PayableAlphabet
                MoveLocation(ActiveFactor.PayableAlphabetLoc, MovePoint)
            Case ActiveItems.PayableLbl
                MoveLocation(ActiveFactor.PayableLblLoc, MovePoint)
            ' The seller block moves its caption, fields, labels and SellerSignLoc together.
            Case ActiveItems.Seller
                MoveLocation(ActiveFactor.SellerLoc, MovePoint)
                MoveLocation(ActiveFactor.SellerAddressLoc, MovePoint)
                MoveLocation(ActiveFactor.SellerAddressLblLoc, MovePoint)
                MoveLocation(ActiveFactor.SellerEmailLoc, MovePoint)
                MoveLocation(ActiveFactor.SellerEmailLblLoc, MovePoint)
                MoveLocation(ActiveFactor.SellerFaxLoc, MovePoint)
                MoveLocation(ActiveFactor.SellerFaxLblLoc, MovePoint)
                MoveLocation(ActiveFactor.SellerFinancialCodeLoc, MovePoint)
                MoveLocation(ActiveFactor.SellerFinancialCodeLblLoc, MovePoint)
                MoveLocation(ActiveFactor.SellerSignLoc, MovePoint)
                MoveLocation(ActiveFactor.SellerTelLoc, MovePoint)
                MoveLocation(ActiveFactor.SellerTelLblLoc, MovePoint)
                MoveLocation(ActiveFactor.SellerTitleLoc, MovePoint)
                MoveLocation(ActiveFactor.SellerTitleLblLoc, MovePoint)
                MoveLocation(ActiveFactor.SellerWebLoc, MovePoint)
                MoveLocation(ActiveFactor.SellerWebLblLoc, MovePoint)
                MoveLocation(ActiveFactor.SellerShenasLoc, MovePoint)
                MoveLocation(ActiveFactor.SellerShenasLblLoc, MovePoint)
                MoveLocation(ActiveFactor.SellerPostiLoc, MovePoint)
                MoveLocation(ActiveFactor.SellerPostiLblLoc, MovePoint)
            Case ActiveItems.SellerAddress
                MoveLocation(ActiveFactor.SellerAddressLoc, MovePoint)
            Case ActiveItems.SellerAddressLbl
                MoveLocation(ActiveFactor.SellerAddressLblLoc, MovePoint)
            Case ActiveItems.SellerEmail
                MoveLocation(ActiveFactor.SellerEmailLoc, MovePoint)
            Case ActiveItems.SellerEmailLbl
                MoveLocation(ActiveFactor.SellerEmailLblLoc, MovePoint)
            Case ActiveItems.SellerFax
                MoveLocation(ActiveFactor.SellerFaxLoc, MovePoint)
            Case ActiveItems.SellerFaxLbl
                MoveLocation(ActiveFactor.SellerFaxLblLoc, MovePoint)
            Case ActiveItems.SellerFinancialCode
                MoveLocation(ActiveFactor.SellerFinancialCodeLoc, MovePoint)
            Case ActiveItems.SellerFinancialCodeLbl
                MoveLocation(ActiveFactor.SellerFinancialCodeLblLoc, MovePoint)
            Case ActiveItems.SellerSign
                MoveLocation(ActiveFactor.SellerSignLoc, MovePoint)
            Case ActiveItems.SellerTel
                MoveLocation(ActiveFactor.SellerTelLoc, MovePoint)
            Case ActiveItems.SellerTelLbl
                MoveLocation(ActiveFactor.SellerTelLblLoc, MovePoint)
            Case ActiveItems.SellerTitlelbl
                MoveLocation(ActiveFactor.SellerTitleLblLoc, MovePoint)
            Case ActiveItems.SellerTitle
                MoveLocation(ActiveFactor.SellerTitleLoc, MovePoint)
            Case ActiveItems.SellerWeb
                MoveLocation(ActiveFactor.SellerWebLoc, MovePoint)
            Case ActiveItems.SellerWebLbl
                MoveLocation(ActiveFactor.SellerWebLblLoc, MovePoint)
            Case ActiveItems.SellerShenas
                MoveLocation(ActiveFactor.SellerShenasLoc, MovePoint)
            Case ActiveItems.SellerShenasLbl
                MoveLocation(ActiveFactor.SellerShenasLblLoc, MovePoint)
            Case ActiveItems.SellerPosti
                MoveLocation(ActiveFactor.SellerPostiLoc, MovePoint)
            Case ActiveItems.SellerPostiLbl
                MoveLocation(ActiveFactor.SellerPostiLblLoc, MovePoint)
            Case ActiveItems.SellType
                MoveLocation(ActiveFactor.SellTypeLoc, MovePoint)
            Case ActiveItems.ValueSum
                MoveLocation(ActiveFactor.ValueSumLoc, MovePoint)
            Case ActiveItems.SellTypeLbl
                MoveLocation(ActiveFactor.SellTypeLblLoc, MovePoint)
            Case ActiveItems.Sum
                MoveLocation(ActiveFactor.SumLoc, MovePoint)
            Case ActiveItems.SumLbl
                MoveLocation(ActiveFactor.SumLblLoc, MovePoint)
            Case ActiveItems.SumLine
                MoveLocation(ActiveFactor.SumWidth, MovePoint.X)
            ' Dragging the summary block carries along every total, discount, tax, freight,
            ' prepayment, payable, value-sum and sale-type field and label, so the totals area
            ' moves as one unit.
            Case ActiveItems.Summary
                MoveLocation(ActiveFactor.SummaryLoc, MovePoint)
                MoveLocation(ActiveFactor.SumLoc, MovePoint)
                MoveLocation(ActiveFactor.SumLblLoc, MovePoint)
                MoveLocation(ActiveFactor.PayableLoc, MovePoint)
                MoveLocation(ActiveFactor.PayableLblLoc, MovePoint)
                MoveLocation(ActiveFactor.AvarezLoc, MovePoint)
                MoveLocation(ActiveFactor.AvarezLblLoc, MovePoint)
                MoveLocation(ActiveFactor.HamlLoc, MovePoint)
                MoveLocation(ActiveFactor.HamlLblLoc, MovePoint)
                MoveLocation(ActiveFactor.PrePayLoc, MovePoint)
                MoveLocation(ActiveFactor.PrePayLblLoc, MovePoint)
                MoveLocation(ActiveFactor.DiscontLoc, MovePoint)
                MoveLocation(ActiveFactor.DiscontLblLoc, MovePoint)
                MoveLocation(ActiveFactor.ValueSumLoc, MovePoint)
                MoveLocation(ActiveFactor.SellTypeLoc, MovePoint)
                MoveLocation(ActiveFactor.SellTypeLblLoc, MovePoint)
                MoveLocation(ActiveFactor.DiscontTotalLoc, MovePoint)
                MoveLocation(ActiveFactor.DiscontTotalLblLoc, MovePoint)
            Case ActiveItems.Title
                MoveLocation(ActiveFactor.TitleLoc, MovePoint)
            Case ActiveItems.GrandTotalLine
                MoveLocation(ActiveFactor.GrandTotalWidth, MovePoint.X)
            Case ActiveItems.MaliatAvarezLine
                MoveLocation(ActiveFactor.MaliatAvarezWidth, MovePoint.X)
            Case ActiveItems.DiscontTotalLine
                MoveLocation(ActiveFactor.DiscontTotalWidth, MovePoint.X)
            Case ActiveItems.DiscontLine
                MoveLocation(ActiveFactor.DiscontWidth, MovePoint.X)
            Case ActiveItems.TotalPriceLine
                MoveLocation(ActiveFactor.TotalPriceWidth, MovePoint.X)
            Case ActiveItems.UnitLine
                MoveLocation(ActiveFactor.UnitWidth, MovePoint.X)
            Case ActiveItems.ValueLine
                MoveLocation(ActiveFactor.ValueWidth, MovePoint.X)
        End Select
        ' Redraws once after the move, for every case, so that only one repaint follows one
        ' release.
        SetLocations()
    End Sub
    ''' <summary>
    ''' Picks a zoom that shows the whole page.
    ''' </summary>
    Private Sub نمایشكلصفحهToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles miFullPage.Click
        SetAutoZoomRatio()
    End Sub
    ''' <summary>
    ''' Puts the scroll event's values in the status strip; no layout state changes.
    ''' </summary>
    Private Sub pnlMain_Scroll(sender As Object, e As ScrollEventArgs) Handles pnlMain.Scroll
        tspInfo.Text = " NewValue:" & e.NewValue.ToString & " OldValue:" & e.OldValue.ToString & " Type:" & e.Type.ToString & " Orientation:" & e.ScrollOrientation.ToString
    End Sub
    ''' <summary>
    ''' Handler that miOptions_DropDownOpening attaches to each dynamic item. The Tag holds the
    ''' dsDefinition ID, and that row's trimmed Description becomes the active layout.
    ''' </summary>
    Private Sub miNewDef_Click(sender As Object, e As EventArgs)
        ' With late binding the sender is stored back into the shared field, so later code that
        ' reads miNewDef sees the item that was clicked.
        miNewDef = sender
        ' The ID set as Tag must still exist in dsDefinition; otherwise FindByID returns Nothing
        ' and the Description access fails.
        Dim id As Long = miNewDef.Tag
        FormDefinition = dsDefinition.FindByID(id).Description.Trim
        ' Options are applied from the new definition before positions are recomputed from it.
        ApplyOptions()
        SetLocations()
    End Sub
    ''' <summary>
    ''' Rebuilds the list of stored definitions every time the menu opens, so it matches
    ''' dsDefinition at that moment.
    ''' </summary>
    Private Sub miOptions_DropDownOpening(sender As Object, e As EventArgs) Handles miOptions.DropDownOpening
        ' The first six items are fixed entries. Everything after them was added at an earlier
        ' opening and is removed before the list is rebuilt.
        While miOptions.DropDownItems.Count > 6
            miOptions.DropDownItems.RemoveAt(6)
        End While
        ' Adds one item per definition row, with the title as text and the ID as Tag for
        ' miNewDef_Click.
        For Each definition In dsDefinition
            miNewDef = New ToolStripMenuItem With {.Text = definition.Title, .Tag = definition.ID}
            AddHandler miNewDef.Click, AddressOf miNewDef_Click
            miOptions.DropDownItems.Add(miNewDef)
        Next
    End Sub
    ''' <summary>
    ''' The item text is a file name without its folder or extension. It goes through the text box
    ''' so that the load button's own path building and checks do the work.
    ''' </summary>
    Private Sub miOpenDef_Click(sender As Object, e As EventArgs)
        txtFileName.Text = sender.Text
        btnLoadFile.PerformClick()
    End Sub

    ''' <summary>
    ''' Rebuilds the list of .pdef files each time the File menu opens, keeping its first four fixed
    ''' items.
    ''' </summary>
    Private Sub miFile_DropDownOpening(sender As Object, e As EventArgs) Handles miFile.DropDownOpening
        While miFile.DropDownItems.Count > 4
            miFile.DropDownItems.RemoveAt(4)
        End While
        ' The folder is created if it is missing, so GetFiles does not fail on first use.
        Dim di As New System.IO.DirectoryInfo(DefFilePath)
        If Not di.Exists Then System.IO.Directory.CreateDirectory(DefFilePath)
        For Each sFile In System.IO.Directory.GetFiles(DefFilePath, "*.pdef")
            ' GetFiles returns full paths that start with DefFilePath. The code skips that prefix
            ' plus one separator, and drops the 5-character ".pdef" as well. Example: a
            ' 7-character DefFilePath and an 18-character path ending in "\abcde.pdef" give start
            ' 8 and length 18 - 7 - 6 = 5, which yields "abcde". This assumes DefFilePath has no
            ' trailing separator.
            miNewDef = New ToolStripMenuItem With {.Text = sFile.Substring(DefFilePath.Length + 1, sFile.Length - DefFilePath.Length - 6)}
            AddHandler miNewDef.Click, AddressOf miOpenDef_Click
            miFile.DropDownItems.Add(miNewDef)
        Next
    End Sub
    ''' <summary>
    ''' In auto-print mode the form prints as soon as it appears and then closes, without waiting
    ''' for the user.
    ''' </summary>
    Private Sub FactorPrint_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        If Not IsAutoPrint Then Exit Sub
        btnPrint.PerformClick()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Lets the user switch the sample invoice shown on the layout to another one of the same Type,
    ''' chosen by its number. The prompt repeats until a valid number is given or the dialog is
    ''' cancelled.
    ''' </summary>
    Private Sub miSampleForm_Click(sender As Object, e As EventArgs) Handles miSampleForm.Click
        Dim Number As Long = MainRow.Number
        Using fac As New Factor
            Using frm As New AccTools.GetNewNumber
                ' The current number is the dialog's default. The loop runs only while the dialog
                ' returns OK.
                While frm.ShowDialog(Number, "شماره فاکتور مورد نظر برای نمونه را تعیین کنید:", Number) = Windows.Forms.DialogResult.OK
                    ' Choosing the number that is already shown leaves everything as it is.
                    If MainRow.Number = Number Then
                        Exit While
                    End If
                    ' The number is narrowed to Integer for the lookup, so a value outside Integer
                    ' range raises OverflowException here.
                    Dim id As Long = fac.GetIDByNumber(CInt(Number), MainRow.Type)
                    ' A negative ID means no invoice of this type has that number. A message is
                    ' shown and the dialog opens again.
                    If id < 0 Then
                        AzMsgBox.Show(Me.Text.Substring(4) & " شماره " & Number & " وجود ندارد. لطفاً شماره دیگری انتخاب نمایید.")
                        Continue While
                    End If
                    ' The invoice is loaded into dsMain by ID. The row is looked up again
                    ' afterwards, because the fill may not produce it.
                    fac.FillByID(id, dsMain, False, False)
                    If dsMain.AccFactor.FindByID(id) Is Nothing Then Exit While
                    MainRow = dsMain.AccFactor.FindByID(id)
                    ' MainRow is replaced before ApplyOptions, so the layout is rebuilt from the
                    ' new sample's data.
                    ApplyOptions()
                    Exit While
                End While
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' Writes the current FormDefinition text to DefFilePath\&lt;name&gt;.pdef and replaces any
    ''' file of that name.
    ''' </summary>
    Private Sub btnSaveFile_Click(sender As Object, e As EventArgs) Handles btnSaveFile.Click

        Dim di As New System.IO.DirectoryInfo(DefFilePath)
        If Not di.Exists Then System.IO.Directory.CreateDirectory(DefFilePath)
        txtFileName.Text = txtFileName.Text.Trim
        ' The length warning is shown when the trimmed name has fewer than 5 characters; the save
        ' goes ahead afterwards.
        If txtFileName.Text.Length < 5 Then AzMsgBox.Show("اسم فایل الگوی چاپ باید بیش از 5 حرف باشد")
        Dim sFile As String = DefFilePath + "\" + txtFileName.Text + ".pdef"
        ' An existing file is deleted first. If the delete fails, for example because the file is
        ' locked or read-only, the error is reported and shown and nothing is written.
        If System.IO.File.Exists(sFile) Then
            Try
                System.IO.File.Delete(sFile)
            Catch ex As Exception
                Common.ReportErrors(ex, "", True)
                azExceptionShow.Show(ex, "", "خطا در حذف فایل" + vbCrLf + sFile)
                Exit Sub
            End Try
        End If
        ' The writer is created with append set to False, so the file holds only the current
        ' definition. A write error is reported and shown the same way as a delete error.
        Try
            Dim sOut As New System.IO.StreamWriter(sFile, False)
            sOut.Write(FormDefinition)
            sOut.Close()
            sOut.Dispose()
            AzMsgBox.Show("تعریف چاپ فاکتور در فایل زیر ذخیره شد." + vbCr + vbCr + sFile)
        Catch ex As Exception
            Common.ReportErrors(ex, "", True)
            azExceptionShow.Show(ex, "", "خطا در ایجاد فایل" + vbCrLf + sFile)
        End Try

    End Sub

    ''' <summary>
    ''' Reads DefFilePath\&lt;name&gt;.pdef into FormDefinition, using the same name trimming and
    ''' path rule as the save.
    ''' </summary>
    Private Sub btnLoadFile_Click(sender As Object, e As EventArgs) Handles btnLoadFile.Click
        Dim di As New System.IO.DirectoryInfo(DefFilePath)
        If Not di.Exists Then System.IO.Directory.CreateDirectory(DefFilePath)
        txtFileName.Text = txtFileName.Text.Trim
        If txtFileName.Text.Length < 5 Then AzMsgBox.Show("اسم فایل الگوی چاپ باید بیش از 5 حرف باشد")
        Dim sFile As String = DefFilePath + "\" + txtFileName.Text + ".pdef"
        ' A missing file stops the load and shows the expected path; FormDefinition keeps its
        ' previous value.
        If Not System.IO.File.Exists(sFile) Then
            AzMsgBox.Show("فایل تعریف چاپ فاکتور در مسیر زیر یافت نشد." + vbCr + vbCr + sFile)
            Exit Sub
        End If
        ' The whole file becomes the definition text, and the picture size is recomputed before
        ' the form repaints.
        Try
            Dim sin As System.IO.TextReader = New System.IO.StreamReader(sFile)
            FormDefinition = sin.ReadToEnd
            SetPictureSize()
            Refresh()
            sin.Close()
            sin.Dispose()
            AzMsgBox.Show("اطلاعات تعریف چاپ فاکتور بازخوانی شد." + vbCr + vbCr + "<B><BLU>" + txtFileName.Text + "</BLU></B>")
        Catch ex As Exception
            Common.ReportErrors(ex, "", True)
            azExceptionShow.Show(ex, "", "خطا در خواندن از فایل" + vbCrLf + sFile)
        End Try
    End Sub

End Class
