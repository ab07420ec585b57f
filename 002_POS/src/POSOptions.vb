' Edits the point-of-sale settings held in SharedData.AppConfig.POS through a form. On load a new
' AccConfigurationValues is placed in SharedData.AppConfig and each POS value is pushed into its
' control. btnOk_Click reads the controls back into that same object, calls Save(0) and closes
' with an OK result, while btnCancel_Click closes without writing anything back. Each account
' picker round-trips through four IDs (TotalID, ControlID, DetailID1, DetailID2), and all four are
' set to zero when no row is chosen. Several settings are one Boolean shown as a pair of radio
' buttons, so load sets both buttons of a pair and save reads only one of them.
Imports AccWin.AccTools

Public Class POSOptions

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub POSOptions_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The shared config is replaced before anything is read, so the form always starts from
        ' this new instance rather than from whatever object SharedData held before it opened.
        SharedData.AppConfig = New AccConfigurationValues

        ' The "Rial" option buttons are captioned with the company's price unit, so their visible
        ' text follows the company setting while the stored value stays a plain Rial/not-Rial
        ' flag.
        rbShowPayLetterAsRial.Text = SharedData.AppConfig.Company.PriceUnit
        rbPrintPayLetterAsRial.Text = SharedData.AppConfig.Company.PriceUnit
        rbShowPayAsRial.Text = SharedData.AppConfig.Company.PriceUnit
        rbPrintPayAsRial.Text = SharedData.AppConfig.Company.PriceUnit
        With SharedData.AppConfig.POS 'POSSettings
            ' Assigning SelectedIndex raises cbDocGenerationType_SelectedIndexChanged, so the
            ' enabled state of pnlSellAcc is set here as a side effect of loading.
            cbDocGenerationType.SelectedIndex = .DocGeneration
            ' A stored value of -1 leaves the combo with no selection; this falls back to the
            ' first entry so DocGeneration is never saved as -1 from an untouched form.
            If cbDocGenerationType.SelectedIndex < 0 Then cbDocGenerationType.SelectedIndex = 0
            acCash.SetSelected(.CashAccount)
            acDiscont.SetSelected(.DiscontAccount)
            acAvarez.SetSelected(.AvarezAccount)
            acAdd.SetSelected(.AddAccount)
            acBank.SetSelected(.BankAccount)
            acBankPOS.SetSelected(.BankPOSAccount)
            acMissed.SetSelected(.MissedAccount)
            acOut.SetSelected(.OutAccount)
            acSell.SetSelected(.SellAccount)
            txtSellerName.Text = .SellerName
            txtLogoFile.Text = .POSLogoFile
            ' Each Boolean is written to both radio buttons of its pair with opposite values, so
            ' exactly one button of the pair ends up checked whatever the designer default was.
            rbHundredDiscont.Checked = .HundredDiscont
            rbHundredRound.Checked = Not .HundredDiscont
            txtHundred.Value = .HundredValue
            txtPOSDescription.Text = .POSDiscription
            txtPOSDiscont.Value = .POSDiscont
            txtAvarezPercent.Value = .AvarezPercent
            'UseCode
            Select Case .UseCode
                Case AccTypes.CodeTypes.AccCode
                    rbAccCode.Checked = True
                Case AccTypes.CodeTypes.BarCode
                    rbBarCode.Checked = True
                Case AccTypes.CodeTypes.IranCode
                    rbIranCode.Checked = True
                Case AccTypes.CodeTypes.StandardCode
                    rbStandardCode.Checked = True
            End Select
            rbShowPayAsRial.Checked = .ShowPayAsRial
            rbShowPayAsToman.Checked = Not .ShowPayAsRial
            rbShowPayLetterAsRial.Checked = .ShowPayLetterAsRial
            rbShowPayLetterAsToman.Checked = Not .ShowPayLetterAsRial
            txtCodeLen.Value = .CodeLen
            txtValueLen.Value = .ValueLen
            cbFixedDecimal.Checked = .FixedDecimal
            txtFixedLen.Value = .FixedLen
            txtNote1.Text = .Note1
            txtNote2.Text = .Note2
            txtNote3.Text = .Note3
            txtNoteEnd.Text = .NoteEnd
            'PrintCodeTypes
            Select Case .PrintCodeType
                Case AccTypes.CodeTypes.AccCode
                    rbUseAccCode.Checked = True
                Case AccTypes.CodeTypes.StandardCode
                    rbUseBarCode.Checked = True
                Case AccTypes.CodeTypes.IranCode
                    rbUseIranCode.Checked = True
                Case AccTypes.CodeTypes.BarCode
                    rbUseStandardCode.Checked = True
                Case Else
                    rbUseAccCode.Checked = True
            End Select
            cbPrintCode.Checked = .PrintCode
            cbPrintNetPrice.Checked = .PrintNetPrice
            cbPrintRequest.Checked = .PrintRequest
            cbPrintTitle.Checked = .PrintTitle
            cbPrintTotalPrice.Checked = .PrintTotalPrice
            cbPrintUnit.Checked = .PrintUnit
            rbPrintPayAsRial.Checked = .PrintPayAsRial
            rbPrintPayAsToman.Checked = Not .PrintPayAsRial
            rbPrintPayLetterAsRial.Checked = .PrintPayLetterAsRial
            rbPrintPayLetterAsToman.Checked = Not .PrintPayLetterAsRial
            cbPrintPayAsType.Checked = .PrintPayAsType
            cbPrintPayLetterAsType.Checked = .PrintPayLetterAsType
            cbPrintPayableInRectangle.Checked = .PrintPayableInRectangle
            cbPrintPayableInAlphabetRectangle.Checked = .PrintPayableInAlphabetRectangle
        End With
    End Sub

    ''' <summary>
    ''' Index 2 is the only choice that disables the sell-account panel; every other index,
    ''' including -1, enables it.
    ''' </summary>
    Private Sub cbDocGenerationType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbDocGenerationType.SelectedIndexChanged
        If cbDocGenerationType.SelectedIndex <> 2 Then
            pnlSellAcc.Enabled = True
        Else
            pnlSellAcc.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Copies every control back into SharedData.AppConfig.POS, persists it with Save(0) and closes
    ''' the form with an OK result.
    ''' </summary>
    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        With SharedData.AppConfig.POS 'POSSettings
            .DocGeneration = cbDocGenerationType.SelectedIndex

            ' Inside the inner With the leading dot refers to the selected row, so the config must
            ' be written through the full SharedData.AppConfig.POS path. The same pattern repeats
            ' for each account picker below.
            If Not acCash.SelectedRow Is Nothing Then
                With CType(acCash.SelectedRow, AccWinData.dsAccounts.AccListRow)
                    SharedData.AppConfig.POS.CashAccount.TotalID = .TotalID
                    SharedData.AppConfig.POS.CashAccount.ControlID = .ControlID
                    SharedData.AppConfig.POS.CashAccount.DetailID1 = .DetailID1
                    SharedData.AppConfig.POS.CashAccount.DetailID2 = .DetailID2
                End With
            Else
                ' With no row selected, all four IDs are stored as zero; these are the values the
                ' picker receives through SetSelected on the next load.
                SharedData.AppConfig.POS.CashAccount.TotalID = 0
                SharedData.AppConfig.POS.CashAccount.ControlID = 0
                SharedData.AppConfig.POS.CashAccount.DetailID1 = 0
                SharedData.AppConfig.POS.CashAccount.DetailID2 = 0
            End If

            If Not acDiscont.SelectedRow Is Nothing Then
                With CType(acDiscont.SelectedRow, AccWinData.dsAccounts.AccListRow)
                    SharedData.AppConfig.POS.DiscontAccount.TotalID = .TotalID
                    SharedData.AppConfig.POS.DiscontAccount.ControlID = .ControlID
                    SharedData.AppConfig.POS.DiscontAccount.DetailID1 = .DetailID1
                    SharedData.AppConfig.POS.DiscontAccount.DetailID2 = .DetailID2
                End With
            Else
                SharedData.AppConfig.POS.DiscontAccount.TotalID = 0
                SharedData.AppConfig.POS.DiscontAccount.ControlID = 0
                SharedData.AppConfig.POS.DiscontAccount.DetailID1 = 0
                SharedData.AppConfig.POS.DiscontAccount.DetailID2 = 0
            End If

            If Not acAvarez.SelectedRow Is Nothing Then
                With CType(acAvarez.SelectedRow, AccWinData.dsAccounts.AccListRow)
                    SharedData.AppConfig.POS.AvarezAccount.TotalID = .TotalID
                    SharedData.AppConfig.POS.AvarezAccount.ControlID = .ControlID
                    SharedData.AppConfig.POS.AvarezAccount.DetailID1 = .DetailID1
                    SharedData.AppConfig.POS.AvarezAccount.DetailID2 = .DetailID2
                End With
            Else
                SharedData.AppConfig.POS.AvarezAccount.TotalID = 0
                SharedData.AppConfig.POS.AvarezAccount.ControlID = 0
                SharedData.AppConfig.POS.AvarezAccount.DetailID1 = 0
                SharedData.AppConfig.POS.AvarezAccount.DetailID2 = 0
            End If

            If Not acAdd.SelectedRow Is Nothing Then
                With CType(acAdd.SelectedRow, AccWinData.dsAccounts.AccListRow)
                    SharedData.AppConfig.POS.AddAccount.TotalID = .TotalID
                    SharedData.AppConfig.POS.AddAccount.ControlID = .ControlID
                    SharedData.AppConfig.POS.AddAccount.DetailID1 = .DetailID1
                    SharedData.AppConfig.POS.AddAccount.DetailID2 = .DetailID2
                End With
            Else
                SharedData.AppConfig.POS.AddAccount.TotalID = 0
                SharedData.AppConfig.POS.AddAccount.ControlID = 0
                SharedData.AppConfig.POS.AddAccount.DetailID1 = 0
                SharedData.AppConfig.POS.AddAccount.DetailID2 = 0
            End If

            If Not acBank.SelectedRow Is Nothing Then
                With CType(acBank.SelectedRow, AccWinData.dsAccounts.AccListRow)
                    SharedData.AppConfig.POS.BankAccount.TotalID = .TotalID
                    SharedData.AppConfig.POS.BankAccount.ControlID = .ControlID
                    SharedData.AppConfig.POS.BankAccount.DetailID1 = .DetailID1
                    SharedData.AppConfig.POS.BankAccount.DetailID2 = .DetailID2
                End With
            Else
                SharedData.AppConfig.POS.BankAccount.TotalID = 0
                SharedData.AppConfig.POS.BankAccount.ControlID = 0
                SharedData.AppConfig.POS.BankAccount.DetailID1 = 0
                SharedData.AppConfig.POS.BankAccount.DetailID2 = 0
            End If


            If Not acBankPOS.SelectedRow Is Nothing Then
                With CType(acBankPOS.SelectedRow, AccWinData.dsAccounts.AccListRow)
                    SharedData.AppConfig.POS.BankPOSAccount.TotalID = .TotalID
                    SharedData.AppConfig.POS.BankPOSAccount.ControlID = .ControlID
                    SharedData.AppConfig.POS.BankPOSAccount.DetailID1 = .DetailID1
                    SharedData.AppConfig.POS.BankPOSAccount.DetailID2 = .DetailID2
                End With
            Else
                SharedData.AppConfig.POS.BankPOSAccount.TotalID = 0
                SharedData.AppConfig.POS.BankPOSAccount.ControlID = 0
                SharedData.AppConfig.POS.BankPOSAccount.DetailID1 = 0
                SharedData.AppConfig.POS.BankPOSAccount.DetailID2 = 0
            End If

            If Not acMissed.SelectedRow Is Nothing Then
                With CType(acMissed.SelectedRow, AccWinData.dsAccounts.AccListRow)
                    SharedData.AppConfig.POS.MissedAccount.TotalID = .TotalID
                    SharedData.AppConfig.POS.MissedAccount.ControlID = .ControlID
                    SharedData.AppConfig.POS.MissedAccount.DetailID1 = .DetailID1
                    SharedData.AppConfig.POS.MissedAccount.DetailID2 = .DetailID2
                End With
            Else
                SharedData.AppConfig.POS.MissedAccount.TotalID = 0
                SharedData.AppConfig.POS.MissedAccount.ControlID = 0
                SharedData.AppConfig.POS.MissedAccount.DetailID1 = 0
                SharedData.AppConfig.POS.MissedAccount.DetailID2 = 0
            End If

            If Not acOut.SelectedRow Is Nothing Then
                With CType(acOut.SelectedRow, AccWinData.dsAccounts.AccListRow)
                    SharedData.AppConfig.POS.OutAccount.TotalID = .TotalID
                    SharedData.AppConfig.POS.OutAccount.ControlID = .ControlID
                    SharedData.AppConfig.POS.OutAccount.DetailID1 = .DetailID1
                    SharedData.AppConfig.POS.OutAccount.DetailID2 = .DetailID2
                End With
            Else
                SharedData.AppConfig.POS.OutAccount.TotalID = 0
                SharedData.AppConfig.POS.OutAccount.ControlID = 0
                SharedData.AppConfig.POS.OutAccount.DetailID1 = 0
                SharedData.AppConfig.POS.OutAccount.DetailID2 = 0
            End If


            If Not acSell.SelectedRow Is Nothing Then
                With CType(acSell.SelectedRow, AccWinData.dsAccounts.AccListRow)
                    SharedData.AppConfig.POS.SellAccount.TotalID = .TotalID
                    SharedData.AppConfig.POS.SellAccount.ControlID = .ControlID
                    SharedData.AppConfig.POS.SellAccount.DetailID1 = .DetailID1
                    SharedData.AppConfig.POS.SellAccount.DetailID2 = .DetailID2
                End With
            Else
                SharedData.AppConfig.POS.SellAccount.TotalID = 0
                SharedData.AppConfig.POS.SellAccount.ControlID = 0
                SharedData.AppConfig.POS.SellAccount.DetailID1 = 0
                SharedData.AppConfig.POS.SellAccount.DetailID2 = 0
            End If

            .POSLogoFile = txtLogoFile.Text
            ' The seller name and the description are normalised by StandardText, using the global
            ' ChangeDigitShapes flag, before storing; the logo path and the four notes are stored
            ' exactly as typed.
            .SellerName = FenletorLib.Language.StandardText(txtSellerName.Text, False, SharedData.AppConfig.Global.ChangeDigitShapes)
            .HundredDiscont = rbHundredDiscont.Checked
            .HundredValue = txtHundred.Value
            .CodeLen = txtCodeLen.Value
            .FixedLen = txtFixedLen.Value
            .FixedDecimal = cbFixedDecimal.Checked
            .ValueLen = txtValueLen.Value
            .POSDiscription = FenletorLib.Language.StandardText(txtPOSDescription.Text, False, SharedData.AppConfig.Global.ChangeDigitShapes)
            .POSDiscont = txtPOSDiscont.Value
            .AvarezPercent = txtAvarezPercent.Value
            ' These are independent Ifs, not an ElseIf chain: if several buttons were checked the
            ' last one wins. If none is checked, UseCode keeps the value it already had.
            If rbIranCode.Checked Then .UseCode = AccTypes.CodeTypes.IranCode
            If rbStandardCode.Checked Then .UseCode = AccTypes.CodeTypes.StandardCode
            If rbBarCode.Checked Then .UseCode = AccTypes.CodeTypes.BarCode
            If rbAccCode.Checked Then .UseCode = AccTypes.CodeTypes.AccCode
            .ShowPayAsRial = rbShowPayAsRial.Checked
            .ShowPayLetterAsRial = rbShowPayLetterAsRial.Checked
            .Note1 = txtNote1.Text
            .Note2 = txtNote2.Text
            .Note3 = txtNote3.Text
            .NoteEnd = txtNoteEnd.Text

            ' Uses the same crossed mapping as the load. The final Else covers both
            ' rbUseStandardCode and the case where no button is checked, so either one is saved as
            ' BarCode.
            If rbUseAccCode.Checked Then
                .PrintCodeType = AccTypes.CodeTypes.AccCode
            ElseIf rbUseBarCode.Checked Then
                .PrintCodeType = AccTypes.CodeTypes.StandardCode
            ElseIf rbUseIranCode.Checked Then
                .PrintCodeType = AccTypes.CodeTypes.IranCode
            Else
                .PrintCodeType = AccTypes.CodeTypes.BarCode
            End If
            .PrintCode = cbPrintCode.Checked
            .PrintNetPrice = cbPrintNetPrice.Checked
            .PrintRequest = cbPrintRequest.Checked
            .PrintTitle = cbPrintTitle.Checked
            .PrintTotalPrice = cbPrintTotalPrice.Checked
            .PrintUnit = cbPrintUnit.Checked
            .PrintPayAsRial = rbPrintPayAsRial.Checked
            .PrintPayLetterAsRial = rbPrintPayLetterAsRial.Checked
            .PrintPayAsType = cbPrintPayAsType.Checked
            .PrintPayLetterAsType = cbPrintPayLetterAsType.Checked
            .PrintPayableInRectangle = cbPrintPayableInRectangle.Checked
            .PrintPayableInAlphabetRectangle = cbPrintPayableInAlphabetRectangle.Checked
        End With
        ' Save is called only after every field has been assigned, so all the edits are written in
        ' one call.
        SharedData.AppConfig.Save(0)
        ' Setting DialogResult lets a caller that opened this form with ShowDialog see OK;
        ' cancelling leaves the default result.
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    ''' <summary>
    ''' Lets the user pick a logo image, stores its path in txtLogoFile and shows a preview in
    ''' picPreview.
    ''' </summary>
    Private Sub btnSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelect.Click
        Dim dlgOpenFile As New OpenFileDialog
        dlgOpenFile.InitialDirectory = Application.StartupPath
        ' Pre-filling FileName with the current path means that if the dialog is cancelled,
        ' FileName still holds the old path, and the lines below reload that same file.
        dlgOpenFile.FileName = txtLogoFile.Text
        dlgOpenFile.DefaultExt = "BMP"
        dlgOpenFile.Filter = "Image Files(*.BMP,*.JPG,*.GIF)|*.BMP;*.JPG;*.GIF|All files (*.*)|*.*"
        dlgOpenFile.ShowDialog()
        txtLogoFile.Text = dlgOpenFile.FileName
        ' The previous preview image is disposed before a new one is assigned so its image
        ' resources are released rather than left to the garbage collector.
        If Not picPreview.Image Is Nothing Then picPreview.Image.Dispose()
        ' The keyboard is switched to the Farsi layout only for the duration of
        ' ShowImage.LoadImage and then set to English. If LoadImage throws, the switch back and
        ' the dialog disposal below do not run.
        FenletorLib.Language.Keyboard = FenletorLib.Language.Keyboards.FarsiKB
        picPreview.Image = ShowImage.LoadImage(dlgOpenFile.FileName)
        FenletorLib.Language.Keyboard = FenletorLib.Language.Keyboards.EnglishKB
        dlgOpenFile.Dispose()
    End Sub

    ''' <summary>
    ''' Enables the fixed-decimal panel only while cbFixedDecimal is ticked.
    ''' </summary>
    Private Sub cbFixedDecimal_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        pnlFiexedDecimal.Enabled = cbFixedDecimal.Checked
    End Sub

    ''' <summary>
    ''' Closes the form without copying any control into SharedData.AppConfig.POS and without
    ''' calling Save, so the shared config keeps the values it received in POSOptions_Load.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub
End Class
