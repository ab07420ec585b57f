Imports AccWin.AccReports
Imports AccWin.AccTools
Imports FenletorLib

Partial Public Class MainForm

    ''' <summary>
    ''' The menu items of the jobs of this area.
    ''' </summary>
    Private Sub AddJobsDocuments()
        ' Each AddJob puts a menu item under mnuDocuments; the list forms among them send their
        ' ShowDocument requests to ShowDocumentItem.
        AddJob(mnuDocuments, "چاپ اسناد", Sub() ShowChild(New DocPrintPanel))
        AddJob(mnuDocuments, "جستجوی اسناد",
               Sub()
                   Dim Form As New DocSearchPanel
                   Form.MdiParent = Me
                   AddHandler Form.ShowDocument, Sub(sender As Object, e As LedgerShow.ShowDocEvent) ShowDocumentItem(e.ItemID)
                   Form.Show("")
               End Sub)
        AddJob(mnuDocuments, "مرور آرتیکل‌های اسناد",
               Sub()
                   Dim Form As New DocsShow
                   Form.MdiParent = Me
                   AddHandler Form.ShowDocument, Sub(sender As Object, e As DocsShow.ShowDocEvent) ShowDocumentItem(e.ItemID)
                   Form.Show(0)
               End Sub)
        ' Jobs with no arguments are wired with AddressOf to the private methods below.
        AddJob(mnuDocuments, "نمایش آرتیکل سند", AddressOf ShowDocumentItemByID)
        AddJob(mnuDocuments, "ارسال اسناد به فایل",
               Sub()
                   Using Form As New DocExport
                       Form.ShowDialog()
                   End Using
               End Sub)
        AddJob(mnuDocuments, "دریافت اسناد از فایل",
               Sub()
                   Using Form As New DocImport
                       Form.ShowDialog()
                   End Using
               End Sub)
        AddJob(mnuDocuments, "ادغام دو سند", AddressOf CombineTwoDocuments)
        AddJob(mnuDocuments, "ادغام اسناد هر روز", AddressOf CombineDocumentsByDate)
        AddJob(mnuDocuments, "انتقال آرتیکل‌ها به سند دیگر", AddressOf MoveDocumentItems)
        AddJob(mnuDocuments, "شماره‌گذاری مجدد اسناد", AddressOf RearrangeDocuments)
        AddJob(mnuDocuments, "حذف اسناد خالی",
               Sub() AzMsgBox.Show("تعداد اسناد حذف شده: " & Document.DeleteEmptyDocs(), "حذف اسناد خالی"))
        AddJob(mnuDocuments, "حذف آرتیکل‌ها و اسناد صفر",
               Sub()
                   Using Doc As New Document
                       Doc.DeleteZeroDocs(0)
                   End Using
                   ' This message appears after DeleteZeroDocs returns, without a count.
                   AzMsgBox.Show("آرتیکل‌ها و اسناد صفر حذف شدند.", "حذف اسناد صفر")
               End Sub)
        AddJob(mnuDocuments, "قطعی کردن اسناد", Sub() SetPermanentDocuments(True))
        AddJob(mnuDocuments, "برگشت از قطعی", Sub() SetPermanentDocuments(False))
        AddJob(mnuDocuments, "اسناد ناتراز", AddressOf ShowUnBalancedDocuments)
        AddJob(mnuDocuments, "دریافت و پرداخت نقدی",
               Sub()
                   ' The dataset is created here and filled by CashInOut, which is disposed before
                   ' the table is shown; the grid then binds to the dataset's table, not to the
                   ' filler.
                   Dim ds As New AccWinData.dsDoc
                   Using Cash As New CashInOut
                       Cash.Fill(ds)
                   End Using
                   ShowDocumentsTable("دریافت و پرداخت نقدی", ds.viwCashInOutList)
               End Sub)
        AddJob(mnuDocuments, "دریافت و پرداخت پایا",
               Sub()
                   Dim ds As New AccWinData.dsDoc
                   Using Paya As New PayaInOut
                       Paya.Fill(ds)
                   End Using
                   ShowDocumentsTable("دریافت و پرداخت پایا", ds.viwPayaInOutList)
               End Sub)
        AddJob(mnuDocuments, "سفارشات مرغ زنده",
               Sub()
                   Dim ds As New AccWinData.dsChicken
                   Using Orders As New Chicken
                       ' The filter string limits the fill to rows with a positive ID.
                       Orders.Fill(ds, "ID>0")
                   End Using
                   ShowDocumentsTable("سفارشات مرغ زنده", ds.Chicken)
               End Sub)
        AddJob(mnuTools, "تقویم و یادداشت‌ها", AddressOf ShowCalendar)
        AddJob(mnuTools, "تغییر رمز عبور", AddressOf ChangePassword)
        AddJob(mnuTools, "دریافت جدول از اکسل",
               Sub()
                   ' Clone copies only AccDetail's columns, so the import fills an empty table of
                   ' the same shape, and the grid opens only when the dialog returns OK.
                   Dim Table As DataTable = SharedData.dsoAccounts.AccDetail.Clone
                   Using Form As New ImportExcel
                       If Form.ShowDialog(Table) = DialogResult.OK Then ShowDocumentsTable("دریافت از اکسل", Table)
                   End Using
               End Sub)
    End Sub

    ''' <summary>The voucher line a list shows (its account, amounts and description).</summary>
    Private Sub ShowDocumentItem(ByVal ItemID As Long)
        ' IDs of zero or below are taken as no selection, so list rows without a line open
        ' nothing.
        If ItemID <= 0 Then Exit Sub
        Using Item As New ShowDocItem
            Item.ShowDialog(ItemID)
        End Using
    End Sub

    ''' <summary>A voucher line by its ID: the line, then its system, account and description.</summary>
    Private Sub ShowDocumentItemByID()
        Dim ItemID As Long
        Using Ask As New GetNewNumber
            ' As in AskDocumentNumber, the dialog writes the number entered back into ItemID,
            ' offering 1 as the default.
            If Ask.ShowDialog(ItemID, "شماره ردیف (ID) آرتیکل:", 1) <> DialogResult.OK Then Exit Sub
        End Using
        Dim Row As AccWinData.dsDoc.AccDocItemRow
        Using Doc As New Document
            ' Only the row is kept; the Document used to find it is disposed right away.
            Row = Doc.FindItemByID(ItemID)
        End Using
        ' Checking the row first keeps either dialog from opening for an ID with no line.
        If Row Is Nothing Then
            AzMsgBox.Show("آرتیکلی با این شماره وجود ندارد.", "توجه")
            Exit Sub
        End If
        ' Two modal dialogs open one after the other: the line itself, then, once it is closed,
        ' the company's system name with the account title, code and the line's description.
        ShowDocumentItem(ItemID)
        Dim Acc As AccWinData.dsAccounts.AccListRow = SharedData.FindAccListRow(Row.TotalID, Row.ControlID, Row.DetailID1, Row.DetailID2, True, False)
        Using Item As New ShowDocItem2
            ' An account that is not found gives empty title and code strings rather than stopping
            ' the job.
            Item.ShowDialog(SharedData.AppConfig.Company.SysName, If(Acc Is Nothing, "", Acc.Title), If(Acc Is Nothing, "", Acc.Code), Row.Description)
        End Using
    End Sub

    ''' <summary>Asks for a number; False when the user cancels.</summary>
    Private Function AskDocumentNumber(ByRef Number As Long, ByVal Prompt As String, ByVal [Default] As Long) As Boolean
        Using Ask As New GetNewNumber
            ' True only on OK; the number comes back through the ByRef Number that the dialog
            ' fills.
            Return Ask.ShowDialog(Number, Prompt, [Default]) = DialogResult.OK
        End Using
    End Function

    ''' <summary>Asks for a date in the company's calendar; Nothing when the user cancels or the text is no date.</summary>
    Private Function AskDocumentDate(ByVal Prompt As String, ByVal [Default] As Date) As PersianDate
        ' The default text is written in the calendar the company's TarikhShamsi setting chooses,
        ' and the same setting parses the reply, so accepting the default always round-trips; a
        ' blank reply, which InputBox also gives on Cancel, counts as cancelling.
        Dim Text As String = InputBox(Prompt, "تاریخ", New PersianDate([Default]).Value(SharedData.AppConfig.Company.TarikhShamsi))
        If Text.Trim = "" Then Return Nothing
        Dim Value As New PersianDate
        Value.Value(SharedData.AppConfig.Company.TarikhShamsi) = Text
        ' A non-zero ErrorValue marks text that would not parse; the user is warned and callers
        ' get Nothing, the same as a cancel.
        If Value.ErrorValue <> 0 Then
            AzMsgBox.Show("تاریخ وارد شده معتبر نیست.", "توجه")
            Return Nothing
        End If
        Return Value
    End Function

    Private Sub CombineTwoDocuments()
        Dim NumFrom, NumTo As Long
        ' The first voucher is merged into the second and removed; CInt throws OverflowException
        ' for numbers above Integer.MaxValue before anything is merged.
        If Not AskDocumentNumber(NumFrom, "شماره سندی که ادغام و حذف می‌شود:", 0) Then Exit Sub
        If Not AskDocumentNumber(NumTo, "شماره سندی که آرتیکل‌ها به آن اضافه می‌شوند:", 0) Then Exit Sub
        Dim Moved As Object = Document.CombineDocs(CInt(NumFrom), CInt(NumTo))
        AzMsgBox.Show("تعداد آرتیکل‌های منتقل شده: " & Moved, "ادغام دو سند")
    End Sub

    Private Sub CombineDocumentsByDate()
        Dim DateFrom, DateTo As PersianDate
        Using Doc As New Document
            ' The prompts default to the first and last voucher dates; the Document is disposed
            ' before the merge, since CombineDocs is called on the class.
            DateFrom = AskDocumentDate("از تاریخ:", Doc.GetFirstDate)
            If DateFrom Is Nothing Then Exit Sub
            DateTo = AskDocumentDate("تا تاریخ:", Doc.GetLastDate)
            If DateTo Is Nothing Then Exit Sub
        End Using
        ' .Date drops the time part, so the range is passed as whole days at both ends.
        AzMsgBox.Show("تعداد اسناد ادغام شده: " & Document.CombineDocs(DateFrom.GeorgianValue.Date, DateTo.GeorgianValue.Date), "ادغام اسناد هر روز")
    End Sub

    Private Sub MoveDocumentItems()
        ' The IDs go to MoveDocItems as the typed text, unparsed here; a blank entry cancels.
        Dim IDs As String = InputBox("شماره ردیف (ID) آرتیکل‌ها، جدا شده با ویرگول:", "انتقال آرتیکل‌ها").Trim
        If IDs = "" Then Exit Sub
        Dim NumTo As Long
        If Not AskDocumentNumber(NumTo, "شماره سند مقصد:", 0) Then Exit Sub
        Using Doc As New Document
            ' The voucher number is turned into its row ID, and zero or below means no voucher has
            ' that number.
            Dim IDTo As Long = Doc.GetIDByNumber(NumTo)
            If IDTo <= 0 Then
                AzMsgBox.Show("سندی با این شماره وجود ندارد.", "توجه")
                Exit Sub
            End If
            Dim Moved As Object = Document.MoveDocItems(IDs, Doc.GetMaxRelationID(IDTo), IDTo)
            AzMsgBox.Show("تعداد آرتیکل‌های منتقل شده: " & Moved, "انتقال آرتیکل‌ها")
        End Using
    End Sub

    Private Sub RearrangeDocuments()
        Dim StartNumber, NumFrom, NumTo As Long
        Using Doc As New Document
            ' The range defaults to the first and last voucher numbers, and the start defaults to
            ' NumFrom, so accepting every default renumbers, say, 10 through 50 starting again at
            ' 10.
            If Not AskDocumentNumber(NumFrom, "از شماره سند:", Doc.GetFirstNumber) Then Exit Sub
            If Not AskDocumentNumber(NumTo, "تا شماره سند:", Doc.GetLastNumber) Then Exit Sub
            If Not AskDocumentNumber(StartNumber, "شماره اولین سند پس از مرتب‌سازی:", NumFrom) Then Exit Sub
            AzMsgBox.Show("تعداد اسناد شماره‌گذاری شده: " & Doc.RearrangeDocNumbers(CInt(StartNumber), CInt(NumFrom), CInt(NumTo), False), "شماره‌گذاری مجدد اسناد")
        End Using
    End Sub

    ''' <summary>
    ''' One range prompt serves both jobs; Permanent picks setting or clearing the flag and the
    ''' message title to match, and the count returned is shown.
    ''' </summary>
    Private Sub SetPermanentDocuments(ByVal Permanent As Boolean)
        Dim NumFrom, NumTo As Long
        Using Doc As New Document
            If Not AskDocumentNumber(NumFrom, "از شماره سند:", Doc.GetFirstNumber) Then Exit Sub
            If Not AskDocumentNumber(NumTo, "تا شماره سند:", Doc.GetLastNumber) Then Exit Sub
            Dim Count As Integer
            If Permanent Then
                Count = Doc.SetPermanentFlag(CInt(NumFrom), CInt(NumTo))
            Else
                Count = Doc.ClearPermanentFlag(CInt(NumFrom), CInt(NumTo))
            End If
            AzMsgBox.Show("تعداد اسناد: " & Count, If(Permanent, "قطعی کردن اسناد", "برگشت از قطعی"))
        End Using
    End Sub

    Private Sub ShowUnBalancedDocuments()
        Using Doc As New Document
            Dim Rows() As AccWinData.dsDoc.AccDocHeaderRow = Doc.GetUnBalancedDocs()
            ' Nothing and an empty array both mean every voucher balances; otherwise the numbers
            ' are joined with the Persian comma, e.g. vouchers 12 and 40 give 12، 40.
            If Rows Is Nothing OrElse Rows.Length = 0 Then
                AzMsgBox.Show("همه اسناد تراز هستند.", "اسناد ناتراز")
            Else
                AzMsgBox.Show("شماره اسناد ناتراز: " & String.Join("، ", Rows.Select(Function(r) r.Number.ToString).ToArray), "اسناد ناتراز")
            End If
        End Using
    End Sub

    ''' <summary>The calendar with the notes of the users (SecUser).</summary>
    Private Sub ShowCalendar()
        Dim ds As New dsCalendar
        Using com As New SqlClient.SqlCommand("SELECT ID, Name FROM SecUser", SharedData.MainConnection)
            ' The shared connection is opened only if it was closed and closed again in Finally,
            ' so other users of it find it in the state they left; the reader's Using ends before
            ' that Finally runs.
            Dim WasOpen As Boolean = SharedData.MainConnection.State = ConnectionState.Open
            If Not WasOpen Then SharedData.MainConnection.Open()
            Try
                Using rd As SqlClient.SqlDataReader = com.ExecuteReader
                    While rd.Read
                        ' Every SecUser row becomes a Users row of the calendar dataset, which the
                        ' calendar form receives with the current time.
                        ds.Users.AddUsersRow(CInt(rd("ID")), CStr(rd("Name")))
                    End While
                End Using
            Finally
                If Not WasOpen Then SharedData.MainConnection.Close()
            End Try
        End Using
        Dim Form As New azCalendar
        Form.MdiParent = Me
        Form.Show(Now, ds)
    End Sub

    ''' <summary>
    ''' The current user's new password, when the old one given is the stored one: its hash and salt are stored
    ''' in the user's SecUser row. A stored password with a salt is kept as its hash; one without (the sample's)
    ''' as it is.
    ''' </summary>
    Private Sub ChangePassword()
        Dim User As New DataTable
        Using da As New SqlClient.SqlDataAdapter("SELECT Password, HashSalt FROM SecUser WHERE ID=@ID", SharedData.MainConnection)
            da.SelectCommand.Parameters.AddWithValue("@ID", PublicValues.CurUser.ID)
            ' Fill opens and closes the shared connection itself when it is closed.
            da.Fill(User)
        End Using
        ' ToString turns a null Password or HashSalt into an empty string, so an empty Salt covers
        ' both null and blank.
        Dim Stored As String = User.Rows(0)("Password").ToString, Salt As String = User.Rows(0)("HashSalt").ToString
        Using Form As New SecChangedPass
            ' The form is given the stored salt; a cancel or an empty HashedPassword ends the job
            ' without writing anything.
            Form.HashSalt = Salt
            If Form.ShowDialog() <> DialogResult.OK OrElse String.IsNullOrEmpty(Form.HashedPassword) Then Exit Sub
            ' With no stored salt, the stored value is passed through EncryptPassword with the
            ' form's salt before the comparison; with a salt, the stored value is compared as it
            ' is, and a mismatch stops before the update.
            If Form.OldPassword <> If(Salt = "", Security.EncryptPassword(Stored, Form.HashSalt), Stored) Then
                AzMsgBox.Show("رمز عبور فعلی درست نیست؛ رمز عبور تغییر نکرد.", "تغییر رمز عبور", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
            ' The update stores the form's new hash together with the salt the form holds after
            ' the dialog, opening the shared connection only if it was closed and restoring it in
            ' Finally.
            Using com As New SqlClient.SqlCommand("UPDATE SecUser SET Password=@Password, HashSalt=@HashSalt WHERE ID=@ID", SharedData.MainConnection)
                com.Parameters.AddWithValue("@Password", Form.HashedPassword)
                com.Parameters.AddWithValue("@HashSalt", Form.HashSalt)
                com.Parameters.AddWithValue("@ID", PublicValues.CurUser.ID)
                Dim WasOpen As Boolean = SharedData.MainConnection.State = ConnectionState.Open
                If Not WasOpen Then SharedData.MainConnection.Open()
                Try
                    com.ExecuteNonQuery()
                Finally
                    If Not WasOpen Then SharedData.MainConnection.Close()
                End Try
            End Using
            AzMsgBox.Show("رمز عبور تغییر کرد.", "تغییر رمز عبور")
        End Using
    End Sub

    ''' <summary>A list the jobs of vouchers read (cash, Paya, live-hen orders, an imported sheet), in a grid.</summary>
    Private Sub ShowDocumentsTable(ByVal Title As String, ByVal Table As DataTable)
        ' The title carries the row count, e.g. a 25-row table gives "Title (25)", and
        ' RightToLeftLayout mirrors the form for right-to-left reading.
        Dim Form As New Form With {.Text = Title & " (" & Table.Rows.Count & ")", .RightToLeft = RightToLeft.Yes, .RightToLeftLayout = True}
        ' The grid is read-only, shows no new-row line and binds to the given table directly
        ' rather than to a copy.
        Dim Grid As New DataGridView With {.Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False, .DataSource = Table}
        Form.Controls.Add(Grid)
        ShowChild(Form)
    End Sub
End Class
