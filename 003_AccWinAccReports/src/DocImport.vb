' Imports vouchers from an XML file into the shared voucher dataset and saves them, remapping each
' line's account IDs to the local chart and adding any chart levels it lacks. Load fills in a
' default path and creates the Document object that the import later uses for every lookup and
' save. The import reads the voucher file and an optional account side file, then clears
' SharedData.dsoDoc. For each file header, the checked radio button decides how a stored voucher
' with the same number is treated, and header and item rows are added. Chart additions are written
' through SharedData's adapters item by item, before one final Save of dsoDoc.
Imports System.ComponentModel
Imports System.IO
Imports AccWin.AccTools
Imports FenletorLib
Imports AccWinData

''' <summary>
''' Dialog form that drives the import; the choice for repeated voucher numbers comes from five
''' radio buttons read inside the import loop.
''' </summary>
Public Class DocImport
    Inherits BaseForm

    ''' <summary>
    ''' Stays -1 unless the ShowDialog overload below sets it.
    ''' </summary>
    Private InitialDocNumber As Long = -1
    ''' <summary>
    ''' Created in Load, so the import handler needs Load to have run; all number checks, loads and
    ''' saves go through this one instance.
    ''' </summary>
    Private DataObj As Document

#Region " Methods Declare "
    ''' <summary>
    ''' Opens the form as a dialog.
    ''' </summary>
    ''' <param name="DocNumber">Document Number.</param>
    ''' <returns>Returns System.Windows.Forms.DialogResult value of the operation performed.</returns>
    Public Overloads Function ShowDialog(ByVal DocNumber As Long) As System.Windows.Forms.DialogResult
        ' Stores the number first, then opens the form modally through the base ShowDialog.
        InitialDocNumber = DocNumber
        Return MyBase.ShowDialog
    End Function
#End Region

    Private Sub DocImport_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If DesignMode Then Exit Sub
        ' A blank or one-character box gets the default, for example blank becomes MyDocuments\My
        ' AccDocs\DocFiles.ACDF.
        If txtFile.Text.Trim.Length <= 1 Then
            txtFile.Text = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\My AccDocs"
            ' Ensures the folder exists, which the browse dialog also uses as its initial
            ' directory.
            If Not Directory.Exists(txtFile.Text) Then Directory.CreateDirectory(txtFile.Text)
            txtFile.Text &= "\" & "DocFiles.ACDF"
        End If
        DataObj = New Document
    End Sub

    Private Sub btnImport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnImport.Click
        ' Exits before the progress window is created, so nothing needs disposing on this path.
        If Not File.Exists(txtFile.Text) Then AzMsgBox.Show("فایل مشخص شده یافت نشد") : Exit Sub
        Dim WaitObj As New ProgressWaitMessage("در حال دریافت اطلاعات از فایل ...")
        Try

        ' A fixed 1 to 5 range, kept when the file holds four or fewer headers.
        WaitObj.Minimum = 1
        WaitObj.Maximum = 5
        WaitObj.Value = 1
        WaitObj.Show()
        WaitObj.Refresh()

        ' FileDocs holds the file's vouchers, StoredDoc is used only by the Replace option, and
        ' FileAccounts holds the file's chart.
        Dim FileDocs As New dsDoc
        Dim StoredDoc As New dsDoc
        Dim FileAccounts As New dsAccounts

        FileDocs.ReadXml(txtFile.Text)
        ' The account list sits beside the voucher file with "a" appended to its name, for example
        ' DocFiles.ACDFa. When it is absent, FileAccounts stays empty, every FileAccounts.AccTotal.Count test fails,
        ' and items keep the account IDs from the file unchanged.
        If File.Exists(txtFile.Text & "a") Then
            FileAccounts.ReadXml(txtFile.Text & "a")
            ' Total 0 and control 0 of the chart only hold the cost centres and projects: a line's ID
            ' of 0 is no level, as the lookups below take an ID with no row.
            For Each Zero As DataRow In FileAccounts.AccTotal.Select("ID = 0").Concat(FileAccounts.AccControl.Select("ID = 0")).ToList
                Zero.Table.Rows.Remove(Zero)
            Next
        End If


        WaitObj.Message = "در حال پردازش اسناد دریافت شده..."
        ' Widens the bar for larger files: with 10 headers Maximum becomes 15 and Value 2, and
        ' AddOne per header brings it to 12 before saving.
        If FileDocs.AccDocHeader.Count > 4 Then
            WaitObj.Maximum = FileDocs.AccDocHeader.Count * 1.5
            WaitObj.Value = FileDocs.AccDocHeader.Count * 0.2
        End If
        ' Emptying the shared dataset means the final Save sends only what this import adds or
        ' loads.
        SharedData.dsoDoc.Clear()

        For Each DocHeader As dsDoc.AccDocHeaderRow In FileDocs.AccDocHeader
            ' Headers with an ID of zero or below are skipped with their items.
            If DocHeader.ID <= 0 Then Continue For
            WaitObj.AddOne()
            WaitObj.Refresh()
            Dim CurDoc As dsDoc.AccDocHeaderRow = Nothing
            ' A stored voucher with the same Number makes this a repeat, and the branch taken
            ' depends on the checked radio button.
            If DataObj.IsExistNum(DocHeader.Number) Then
                If rbRepeatAutomatic.Checked Then
                    ' Automatic merges into the stored voucher, which is loaded into dsoDoc so the
                    ' final Save writes the changes.
                    DataObj.FillByID(DataObj.GetIDByNumber(DocHeader.Number), SharedData.dsoDoc, False, True, SharedData.AppConfig.Warehouse.InsertByDoc, False)
                    CurDoc = SharedData.dsoDoc.AccDocHeader.FindByID(DataObj.GetIDByNumber(DocHeader.Number))
                    If CurDoc Is Nothing Then
                        With DocHeader
                            CurDoc = SharedData.dsoDoc.AccDocHeader.AddAccDocHeaderRow(.Number, .UserNumber, .DocDate, .DocValue, .Description, .Flags, .IsPermanent, .UpdateDate, .Updater, .DocDatePer)
                        End With
                    End If
                    For Each DocItemX As dsDoc.AccDocItemRow In DocHeader.GetAccDocItemRows
                        ' Remaps the item through the file chart's codes; here the codes are not
                        ' trimmed and FindAccListRow gets True, unlike the later lookups that pass
                        ' False.
                        If FileAccounts.AccTotal.Count > 0 Then
                            Dim AccCode As String = ""
                            If Not FileAccounts.AccTotal.FindByID(DocItemX.TotalID) Is Nothing Then AccCode = FileAccounts.AccTotal.FindByID(DocItemX.TotalID).Code
                            If Not FileAccounts.AccControl.FindByID(DocItemX.ControlID) Is Nothing Then AccCode &= "-" & FileAccounts.AccControl.FindByID(DocItemX.ControlID).Code
                            If Not FileAccounts.AccDetail.FindByID(DocItemX.DetailID1) Is Nothing Then AccCode &= "-" & FileAccounts.AccDetail.FindByID(DocItemX.DetailID1).Code
                            If Not FileAccounts.AccDetail.FindByID(DocItemX.DetailID2) Is Nothing Then AccCode &= "-" & FileAccounts.AccDetail.FindByID(DocItemX.DetailID2).Code
                            Dim AccRow As dsAccounts.AccListRow = SharedData.FindAccListRow(AccCode, True)
                            If AccRow IsNot Nothing Then
                                DocItemX.TotalID = AccRow.TotalID
                                DocItemX.ControlID = AccRow.ControlID
                                DocItemX.DetailID1 = AccRow.DetailID1
                                DocItemX.DetailID2 = AccRow.DetailID2
                            End If
                        End If

                        Dim CurDocItem As dsDoc.AccDocItemRow = Nothing
                        ' Items are matched by ID: a file item with ID 55 overwrites stored item
                        ' 55's account, amounts and description, while an unmatched ID is added as
                        ' a new row.
                        For Each DocItem As dsDoc.AccDocItemRow In CurDoc.GetAccDocItemRows
                            If DocItemX.ID = DocItem.ID Then
                                With DocItem
                                    .TotalID = DocItemX.TotalID
                                    .ControlID = DocItemX.ControlID
                                    .DetailID1 = DocItemX.DetailID1
                                    .DetailID2 = DocItemX.DetailID2
                                    .Credit = DocItemX.Credit
                                    .Debit = DocItemX.Debit
                                    .Description = DocItemX.Description
                                End With
                                CurDocItem = DocItem
                                Exit For
                            End If
                        Next
                        If CurDocItem Is Nothing Then
                            With DocItemX
                                CurDocItem = SharedData.dsoDoc.AccDocItem.AddAccDocItemRow(CurDoc, .TotalID, .ControlID, .DetailID1, .DetailID2, .Credit, .Debit, .Description, .ShowOrder, 0, .UpdateDate, .Updater, 0, 0, .Confirmed, 0, "", .CostCenter, .Project)
                            End With
                        End If
                    Next
                    ' Skips the general item block below, so merged items are not added a second
                    ' time.
                    Continue For
                ElseIf rbRepeatIgnore.Checked Then
                    ' Ignore leaves the stored voucher as it is and brings in nothing from this
                    ' header.
                    Continue For
                ElseIf rbRepeatInsert.Checked Then
                    ' If the lookup puts a row in dsoDoc, a message is shown and the header is
                    ' skipped; otherwise CurDoc stays Nothing and a fresh header is added below.
                    DataObj.FindByID(DataObj.GetIDByNumber(DocHeader.Number), SharedData.dsoDoc)
                    CurDoc = SharedData.dsoDoc.AccDocHeader.FindByID(DataObj.GetIDByNumber(DocHeader.Number))
                    If CurDoc IsNot Nothing Then AzMsgBox.Show("در دریافت سند شماره «" & DocHeader.Number & "» وضعیت پیش بینی نشده پیش آمد و دریافت نشد. ", "خطا در دریافت") : Continue For
                ElseIf rbRepeatNew.Checked Then
                    With DocHeader
                        ' New adds the file header as another row carrying the same Number as the
                        ' stored voucher.
                        CurDoc = SharedData.dsoDoc.AccDocHeader.AddAccDocHeaderRow(.Number, .UserNumber, .DocDate, .DocValue, .Description, .Flags, .IsPermanent, .UpdateDate, .Updater, .DocDatePer)
                    End With
                ElseIf rbRepeatReplace.Checked Then
                    ' The stored voucher is loaded into the separate StoredDoc, so deleting its items
                    ' does not touch dsoDoc. Its items and then its header are deleted, through their own Save
                    ' calls before the final save. The imported header is then added as a new row.
                    DataObj.FillByID(DataObj.GetIDByNumber(DocHeader.Number), StoredDoc, False, True, SharedData.AppConfig.Warehouse.InsertByDoc, False)
                    CurDoc = StoredDoc.AccDocHeader.FindByID(DataObj.GetIDByNumber(DocHeader.Number))
                    For Each DocItem As dsDoc.AccDocItemRow In CurDoc.GetAccDocItemRows
                        DocItem.Delete()
                    Next
                    If DataObj.Save(StoredDoc, True, True, SharedData.AppConfig.Warehouse.InsertByDoc, True) Then
                        ' Save's lock check reads each header's ID, which a deleted row no longer gives,
                        ' so the header, checked by the save above, goes in a save of its own.
                        CurDoc.Delete()
                        DataObj.Save(StoredDoc, True, True, SharedData.AppConfig.Warehouse.InsertByDoc, False)
                    End If
                    With DocHeader
                        ' The imported header then goes into dsoDoc, and its items are added by
                        ' the block below.
                        CurDoc = SharedData.dsoDoc.AccDocHeader.AddAccDocHeaderRow(.Number, .UserNumber, .DocDate, .DocValue, .Description, .Flags, .IsPermanent, .UpdateDate, .Updater, .DocDatePer)
                    End With
                End If
            End If
            ' Reached by headers with no repeat and by the Insert branch when nothing was loaded.
            If CurDoc Is Nothing Then
                With DocHeader
                    CurDoc = SharedData.dsoDoc.AccDocHeader.AddAccDocHeaderRow(.Number, .UserNumber, .DocDate, .DocValue, .Description, .Flags, .IsPermanent, .UpdateDate, .Updater, .DocDatePer)
                End With
            End If
            If Not CurDoc Is Nothing Then
                For Each DocItemX As dsDoc.AccDocItemRow In DocHeader.GetAccDocItemRows
                    ' Remapping runs only when the side file gave total rows; otherwise items keep
                    ' their file IDs.
                    If FileAccounts.AccTotal.Count > 0 Then
                        Dim AccCode As String = ""
                        ' Any of the four lookups may give Nothing, such as a ControlID of 0 once
                        ' the zero rows are gone.
                        Dim CurTotal As dsAccounts.AccTotalRow = FileAccounts.AccTotal.FindByID(DocItemX.TotalID)
                        Dim cntrl As dsAccounts.AccControlRow = FileAccounts.AccControl.FindByID(DocItemX.ControlID)
                        Dim d1 As dsAccounts.AccDetailRow = FileAccounts.AccDetail.FindByID(DocItemX.DetailID1)
                        Dim d2 As dsAccounts.AccDetailRow = FileAccounts.AccDetail.FindByID(DocItemX.DetailID2)
                        With DocItemX
                            If Not CurTotal Is Nothing Then
                                ' Trimmed codes joined by "-": total "1", control "02" and detail
                                ' "005" give "1-02-005"; with no detail row the result is "1-02".
                                AccCode = CurTotal.Code.Trim
                            End If
                            If Not cntrl Is Nothing Then
                                AccCode &= "-" & cntrl.Code.Trim
                            End If
                            If Not d1 Is Nothing Then
                                AccCode &= "-" & d1.Code.Trim
                            End If
                            If Not d2 Is Nothing Then
                                AccCode &= "-" & d2.Code.Trim
                            End If
                        End With

                        ' When the code path is unknown locally, missing levels are added top
                        ' down, each only when the level above it was resolved.
                        If SharedData.FindAccListRow(AccCode, False) Is Nothing Then

                            '--------کمی پیچیده تر با ریشه

                            Dim CurTotals As dsAccounts.AccTotalRow() = Nothing
                            Dim CurTotalControls As dsAccounts.AccControlRow() = Nothing
                            Dim CurDetails1 As dsAccounts.AccDetailRow() = Nothing
                            Dim CurDetails2 As dsAccounts.AccDetailRow() = Nothing
                            Dim blnTotalNew As Boolean = False
                            Dim blnControlNew As Boolean = False
                            Dim blnDetail1New As Boolean = False
                            Dim blnDetail2New As Boolean = False

                            '-- Insert  Totals
                            If Not CurTotal Is Nothing Then
                                ' Doubling apostrophes keeps the value a valid filter literal, so
                                ' O'B becomes 'O''B'.
                                CurTotals = SharedData.dsoAccounts.AccTotal.Select("Code='" & Replace(CurTotal.Code, "'", "''") & "'")
                                If CurTotals.Length <= 0 Then
                                    ' Makes the title unique by appending " +" until no total has
                                    ' it: "Cash" becomes "Cash +", then "Cash + +". The change is
                                    ' written to the file chart's row, so later items reuse the
                                    ' new title.
                                    While SharedData.dsoAccounts.AccTotal.Select("Title='" & Replace(CurTotal.Title, "'", "''") & "'").Length > 0
                                        CurTotal.Title &= " +"
                                    End While
                                    With CurTotal
                                        ' The new total is stamped with the current time and user.
                                        SharedData.dsoAccounts.AccTotal.AddAccTotalRow(.Code, .Title, .Type, .CreditType, .Description, .CommitteRef, .Credit, .Debit, Now(), PublicValues.CurUser.ID, .AttachPath, .TitleNoSpace)
                                        CurTotals = SharedData.dsoAccounts.AccTotal.Select("Code='" & Replace(CurTotal.Code, "'", "''") & "'")
                                        blnTotalNew = True
                                    End With
                                    CurTotals = SharedData.dsoAccounts.AccTotal.Select("Code='" & Replace(CurTotal.Code, "'", "''") & "'")
                                End If
                            End If

                            '--- Append Controls
                            If Not cntrl Is Nothing AndAlso CurTotals IsNot Nothing Then
                                ' Limits the search to controls linked to this total; -1 keeps the
                                ' list valid when there are none. For total 7 linked to controls
                                ' 12 and 15 this gives "Code='02' AND ID in (-1,12,15)".
                                Dim str As String = " AND ID in (-1"
                                For Each TC As dsAccounts.AccTotalControlRow In SharedData.dsoAccounts.AccTotalControl.Select("TotalID=" & CurTotals(0).ID)
                                    str &= "," & TC.ControlID
                                Next
                                str &= ")"
                                CurTotalControls = SharedData.dsoAccounts.AccControl.Select("Code='" & Replace(cntrl.Code, "'", "''") & "'" & str)
                                If CurTotalControls.Length <= 0 Then
                                    While SharedData.dsoAccounts.AccControl.Select("Title='" & Replace(cntrl.Title, "'", "''") & "'").Length > 0
                                        cntrl.Title &= " +"
                                    End While
                                    With cntrl
                                        ' AND binds tighter than OR, so appending " OR ID =40"
                                        ' makes the next Select return the new control 40 whatever
                                        ' the list holds.
                                        str &= " OR ID =" & SharedData.dsoAccounts.AccControl.AddAccControlRow(.Code, .Title, .Type, .CreditType, .Description, .Credit, .Debit, Now(), PublicValues.CurUser.ID, .Active, .AttachPath, .TitleNoSpace).ID
                                    End With

                                    CurTotalControls = SharedData.dsoAccounts.AccControl.Select("Code='" & Replace(cntrl.Code, "'", "''") & "'" & str)
                                End If

                                ' The link is added even when the control already existed, and
                                ' blnControlNew follows the new link, not a new control row.
                                If SharedData.dsoAccounts.AccTotalControl.Select("TotalID=" & CurTotals(0).ID & " AND ControlID=" & CurTotalControls(0).ID).Length <= 0 Then
                                    SharedData.dsoAccounts.AccTotalControl.AddAccTotalControlRow(CurTotals(0), CurTotalControls(0))
                                    blnControlNew = True
                                End If
                            End If

                            '-- Detail1 Append
                            If Not d1 Is Nothing AndAlso CurTotalControls IsNot Nothing Then
                                ' Same pattern one level down: only details linked to the resolved
                                ' control are searched.
                                Dim str As String = " AND ID in (-1"
                                For Each CD As dsAccounts.AccControlDetailRow In SharedData.dsoAccounts.AccControlDetail.Select("ControlID=" & CurTotalControls(0).ID)
                                    str &= "," & CD.DetailID
                                Next
                                str &= ")"

                                CurDetails1 = SharedData.dsoAccounts.AccDetail.Select("Code='" & Replace(d1.Code, "'", "''") & "'" & str)
                                If CurDetails1.Length <= 0 Then
                                    While SharedData.dsoAccounts.AccDetail.Select("Title='" & Replace(d1.Title, "'", "''") & "'").Length > 0
                                        d1.Title &= " +"
                                    End While
                                    With d1
                                        str &= " OR ID =" & SharedData.dsoAccounts.AccDetail.AddAccDetailRow(.Code, .Title, .Type, .CreditType, .Description, .Credit, .Debit, Now(), PublicValues.CurUser.ID, .Active, .AttachPath, .TitleNoSpace).ID
                                    End With

                                    CurDetails1 = SharedData.dsoAccounts.AccDetail.Select("Code='" & Replace(d1.Code, "'", "''") & "'" & str)
                                End If

                                ' As with controls, a missing control-to-detail link is added and
                                ' flagged.
                                If SharedData.dsoAccounts.AccControlDetail.Select("ControlID=" & CurTotalControls(0).ID & " AND DetailID=" & CurDetails1(0).ID).Length <= 0 Then
                                    SharedData.dsoAccounts.AccControlDetail.AddAccControlDetailRow(CurTotalControls(0), CurDetails1(0))
                                    blnDetail1New = True
                                End If
                            End If

                            '-- Detail2 Append
                            If Not d2 Is Nothing AndAlso CurDetails1 IsNot Nothing Then
                                ' The second detail is searched only among details paired with the
                                ' first through AccDetailDetail.
                                Dim str As String = " AND ID in (-1"
                                For Each DD As dsAccounts.AccDetailDetailRow In SharedData.dsoAccounts.AccDetailDetail.Select("DetailID1=" & CurDetails1(0).ID)
                                    str &= "," & DD.DetailID2
                                Next
                                str &= ")"

                                CurDetails2 = SharedData.dsoAccounts.AccDetail.Select("Code='" & Replace(d2.Code, "'", "''") & "'" & str)
                                If CurDetails2.Length <= 0 Then
                                    While SharedData.dsoAccounts.AccDetail.Select("Title='" & Replace(d2.Title, "'", "''") & "'").Length > 0
                                        d2.Title &= " +"
                                    End While

                                    With d2
                                        str &= " OR ID =" & SharedData.dsoAccounts.AccDetail.AddAccDetailRow(.Code, .Title, .Type, .CreditType, .Description, .Credit, .Debit, Now(), PublicValues.CurUser.ID, .Active, .AttachPath, .TitleNoSpace).ID
                                    End With

                                    CurDetails2 = SharedData.dsoAccounts.AccDetail.Select("Code='" & Replace(d2.Code, "'", "''") & "'" & str)
                                End If

                                If SharedData.dsoAccounts.AccDetailDetail.Select("DetailID1=" & CurDetails1(0).ID & " AND DetailID2=" & CurDetails2(0).ID).Length <= 0 Then
                                    SharedData.dsoAccounts.AccDetailDetail.AddAccDetailDetailRow(CurDetails1(0), CurDetails2(0))
                                    blnDetail2New = True
                                End If
                            End If
                            ' Each table is updated before the link table that refers to its rows:
                            ' totals, controls, then their links, then details and both detail
                            ' links.
                            SharedData.daTotal.Update(SharedData.dsoAccounts.AccTotal)
                            SharedData.daControl.Update(SharedData.dsoAccounts.AccControl)
                            SharedData.daTotalControl.Update(SharedData.dsoAccounts.AccTotalControl)
                            SharedData.daDetail.Update(SharedData.dsoAccounts.AccDetail)
                            SharedData.daControlDetail.Update(SharedData.dsoAccounts.AccControlDetail)
                            SharedData.daDetailDetail.Update(SharedData.dsoAccounts.AccDetailDetail)

                            ' One AccList row per new link or total, with 0 for levels below it
                            ' and a code path built like AccCode, such as "1-02" for a new control
                            ' link.
                            If blnTotalNew Then
                                SharedData.dsoAccounts.AccList.AddAccListRow(CurTotals(0).ID, 0, 0, 0, CurTotals(0).Code.Trim, CurTotals(0).Title, 0, 0, 0, 0, 0, 0, 0, 0, "", "", 0, False, 0, 0, True, 0, "", "", 0, 0, 0, 0, 0)
                            End If

                            If blnControlNew Then
                                SharedData.dsoAccounts.AccList.AddAccListRow(CurTotals(0).ID, CurTotalControls(0).ID, 0, 0, CurTotals(0).Code.Trim & "-" & CurTotalControls(0).Code.Trim, CurTotalControls(0).Title, 0, 0, 0, 0, 0, 0, 0, 0, "", "", 0, False, 0, 0, True, 0, "", "", 0, 0, 0, 0, 0)
                            End If

                            If blnDetail1New Then
                                SharedData.dsoAccounts.AccList.AddAccListRow(CurTotals(0).ID, CurTotalControls(0).ID, CurDetails1(0).ID, 0, CurTotals(0).Code.Trim & "-" & CurTotalControls(0).Code.Trim & "-" & CurDetails1(0).Code.Trim, CurDetails1(0).Title, 0, 0, 0, 0, 0, 0, 0, 0, "", "", 0, False, 0, 0, True, 0, "", "", 0, 0, 0, 0, 0)
                            End If

                            If blnDetail2New Then
                                SharedData.dsoAccounts.AccList.AddAccListRow(CurTotals(0).ID, CurTotalControls(0).ID, CurDetails1(0).ID, CurDetails2(0).ID, CurTotals(0).Code.Trim & "-" & CurTotalControls(0).Code.Trim & "-" & CurDetails1(0).Code.Trim & "-" & CurDetails2(0).Code.Trim, CurDetails2(0).Title, 0, 0, 0, 0, 0, 0, 0, 0, "", "", 0, False, 0, 0, True, 0, "", "", 0, 0, 0, 0, 0)
                            End If
                        End If

                        ' The lookup runs again now that the levels exist; if the path is still
                        ' unknown, the item keeps its file IDs.
                        Dim AccRow As dsAccounts.AccListRow = SharedData.FindAccListRow(AccCode, False)
                        If AccRow IsNot Nothing Then
                            DocItemX.TotalID = AccRow.TotalID
                            DocItemX.ControlID = AccRow.ControlID
                            DocItemX.DetailID1 = AccRow.DetailID1
                            DocItemX.DetailID2 = AccRow.DetailID2
                        End If
                    End If
                    With DocItemX
                        ' Each item becomes a new row under CurDoc, with several columns set to 0
                        ' or an empty string.
                        Dim CurDocItem = SharedData.dsoDoc.AccDocItem.AddAccDocItemRow(CurDoc, .TotalID, .ControlID, .DetailID1, .DetailID2, .Credit, .Debit, .Description, .ShowOrder, 0, .UpdateDate, .Updater, 0, 0, .Confirmed, 0, "", .CostCenter, .Project)
                    End With
                Next
            End If
        Next
        WaitObj.Message = "در حال ذخیره اسناد دریافت شده..."
        WaitObj.Refresh()

        ' One Save covers every header and item gathered in dsoDoc by all branches.
        DataObj.Save(SharedData.dsoDoc, False, True, False, True)

        WaitObj.Hide()
        Finally
            ' Runs even when the import throws; the closing message and Close below are reached
            ' only without an exception.
            WaitObj.Dispose()
        End Try

        AzMsgBox.Show("ذخیره شد", "پایان عملیات")
        Me.Close()
    End Sub

    Private Sub miPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miExport.Click
        ' The menu item runs the same import as the button.
        Call btnImport_Click(sender, e)
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub btnBrowse_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBrowse.Click
        ' Seeds the dialog with the default folder and the current path.
        FileDialog.InitialDirectory = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\My AccDocs"
        FileDialog.FileName = txtFile.Text
        ' A name that does not exist can be chosen here; the import then rejects it with the
        ' file-not-found message.
        FileDialog.CheckFileExists = False
        FileDialog.CheckPathExists = True
        FileDialog.RestoreDirectory = True
        FileDialog.Title = "انتخاب فایل برای ذخیره اطلاعات اسناد"
        FileDialog.DefaultExt = "ACBU"
        FileDialog.Filter = "Acc Doc File(*.ACDF)|*.ACDF"
        FileDialog.ShowDialog()
        txtFile.Text = FileDialog.FileName
    End Sub

    Private Sub rbRepeatAutomatic_CheckedChanged(sender As Object, e As EventArgs) Handles rbRepeatAutomatic.CheckedChanged, rbRepeatIgnore.CheckedChanged, rbRepeatInsert.CheckedChanged, rbRepeatNew.CheckedChanged, rbRepeatReplace.CheckedChanged
        ' Each handled button raises this both when checked and when unchecked; a caution message
        ' appears only when an option other than rbRepeatNew becomes checked. The Checked read on
        ' sender is late bound.
        If Not sender Is rbRepeatNew AndAlso sender.checked Then
            AzMsgBox.Show("این گزینه بصورت دقیق آزمایش نشده است. لطفاً صحت نتیجه را بررسی كنید", "تذكر")
        End If
    End Sub
End Class
