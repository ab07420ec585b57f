''' <summary>
''' Lets the user set ranges of document date, number, user number and amount, plus a description,
''' then opens a LedgerShow window to view or print the matching documents. Load reads the first and
''' last values from Document once and caches them in fields. The All buttons reset each pair of
''' range boxes to those cached bounds, and the Prev, Next and copy buttons move the pairs within
''' them. Description suggestions are read from the qc file in Load, grow with each search, and are
''' written back on close only if Load got that far. Both Show overloads check the SearchDoc access
''' bit first and do nothing without it.
''' </summary>
Public Class DocSearchPanel
    Inherits AccTools.BaseFormRad

    ''' <summary>
    ''' Bounds cached by Load from Document. The All buttons and the Prev/Next clamps read them, so
    ''' they stay zero if Load exits because there are no documents.
    ''' </summary>
    Private FirstDocDate As Date
    Private LastDocDate As Date
    Private FirstDocNumber As Long
    Private LastDocNumber As Long
    Private FirstDocUser As Long
    Private LastDocUser As Long
    Private LastValue As Long
    ''' <summary>
    ''' Set only at the end of Load. FormClosing checks it so that an aborted Load, which never read
    ''' the qc file, cannot overwrite that file with an empty list.
    ''' </summary>
    Private SuggestionsLoaded As Boolean

#Region "Sub New"
    Sub New()


        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Only txtDateTo's mask is compared, but both date boxes get the company mask and IsShamsi
        ' together, so they stay in the same format.
        If txtDateTo.Mask <> AccTools.SharedData.AppConfig.Company.TarikhMask Then
            txtDateTo.IsShamsi = AccTools.SharedData.AppConfig.Company.TarikhShamsi
            txtDateTo.Mask = AccTools.SharedData.AppConfig.Company.TarikhMask
            txtDateFrom.IsShamsi = AccTools.SharedData.AppConfig.Company.TarikhShamsi
            txtDateFrom.Mask = AccTools.SharedData.AppConfig.Company.TarikhMask
        End If



        ' Add any initialization after the InitializeComponent() call.

    End Sub

#End Region

#Region "Public Methods"


    ''' <summary>
    ''' MyBase.Show runs Load on the first show, which widens the number boxes to the full document
    ''' range. Setting Maximum only afterwards narrows that range to DocNumber. Maximum is set
    ''' before Value so the new value is inside the range.
    ''' </summary>
    Public Overloads Sub Show(ByVal DocNumber As Long)
        ' The access flag is masked with the SearchDoc bit. A zero result means the user lacks
        ' that right, and the form is not shown.
        If (AccTools.PublicValues.CurUser.Access.Document And AccessLevels.SearchDoc) <= 0 Then _
            Exit Sub

        MyBase.Show()
        txtNumberFrom.Maximum = DocNumber
        txtNumberTo.Maximum = DocNumber
        txtNumberFrom.Value = DocNumber
        txtNumberTo.Value = DocNumber

    End Sub

    Public Overloads Sub Show(ByVal SearchStr As String)
        If (AccTools.PublicValues.CurUser.Access.Document And AccessLevels.SearchDoc) <= 0 Then _
            Exit Sub

        ' The text is set before Show, so Load's suggestion setup does not clear it. A non-blank
        ' string then starts a search at once through btnShow.
        txtItemDescription.Text = SearchStr

        MyBase.Show()

        If SearchStr.Trim <> String.Empty Then
            btnShow.PerformClick()
        End If
    End Sub
#End Region

    Private Sub DocSearchPanel_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Me.DesignMode Then Exit Sub

        ' With zero documents a message is shown and Load returns early. The ranges, the
        ' suggestions and SuggestionsLoaded are then left unset.
        Using doc As New Document
            If doc.GetCount("") <= 0 Then
                FenletorLib.AzMsgBox.Show("اطلاعات اسناد وجود ندارد، ابتدا اسناد را وارد نمایید", "توجه")
                Exit Sub
            End If

            Me.Cursor = Cursors.WaitCursor
            FirstDocDate = doc.GetFirstDate
            LastDocDate = doc.GetLastDate
            FirstDocNumber = doc.GetFirstNumber
            LastDocNumber = doc.GetLastNumber
            FirstDocUser = doc.GetFirstUserNumber
            LastDocUser = doc.GetLastUserNumber
            ' One upper bound serves the amount range, whichever of the last debit or the last
            ' credit is larger.
            LastValue = Math.Max(doc.GetLastDebit, doc.GetLastCredit)
        End Using

        ' Called only after the Using block has filled the cached bounds. The handlers ignore
        ' their arguments, so Nothing is passed.
        btnDateAll_Click(Nothing, Nothing)
        btnDebitAll_Click(Nothing, Nothing)
        btnNumberAll_Click(Nothing, Nothing)
        btnUserAll_Click(Nothing, Nothing)


        Dim acSource As New AutoCompleteStringCollection
        ' Each row's Title becomes a suggestion. A missing file just leaves the list empty.
        Dim Filename As String = Application.StartupPath & "\Data\qc"
        If IO.File.Exists(Filename) Then
            Dim ds As New AccWinData.dsQuickList
            ds.ReadXml(Filename)
            For Each dr As AccWinData.dsQuickList.dtQuickListRow In ds.dtQuickList
                acSource.Add(dr.Title)
            Next
        End If


        txtItemDescription.AutoCompleteCustomSource = acSource
        SuggestionsLoaded = True
        Me.Cursor = Cursors.Default
    End Sub

#Region "Number Control - declare"
    Private Sub btnNumberAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNumberAll.Click
        txtNumberFrom.Minimum = FirstDocNumber
        txtNumberFrom.Maximum = LastDocNumber
        txtNumberTo.Minimum = FirstDocNumber
        txtNumberTo.Maximum = LastDocNumber
        txtNumberFrom.Value = FirstDocNumber
        txtNumberTo.Value = LastDocNumber
    End Sub
#End Region

#Region "Date Control - declare"

    Private Sub btnDateAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDateAll.Click
        txtDateFrom.DateValue = New FenletorLib.PersianDate(FirstDocDate)
        txtDateTo.DateValue = New FenletorLib.PersianDate(LastDocDate)
    End Sub

#End Region


#Region "User Control - declare"

    Private Sub btnUserAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUserAll.Click
        txtUserFrom.Minimum = FirstDocUser
        txtUserFrom.Maximum = LastDocUser
        txtUserTo.Minimum = FirstDocUser
        txtUserTo.Maximum = LastDocUser

        txtUserFrom.Value = FirstDocUser
        txtUserTo.Value = LastDocUser
    End Sub

#End Region


#Region "Debit Control - declare"

    ''' <summary>
    ''' The amount range always starts at zero. LastValue is the top, as set in Load.
    ''' </summary>
    Private Sub btnDebitAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDebitAll.Click
        txtValueFrom.Value = 0
        txtValueTo.Value = LastValue
    End Sub

#End Region

    Private Function ValidateOk() As Boolean
        Return True
    End Function

    Public Event ShowDocument As LedgerShow.ShowDocHandler

    Private Sub frmLedgerShow_ShowDocument(ByVal sender As Object, ByVal e As LedgerShow.ShowDocEvent)
        RaiseEvent ShowDocument(sender, e)
    End Sub

    ''' <summary>
    ''' ValidateOk currently always returns True, so this check never stops the search.
    ''' </summary>
    Private Sub btnShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShow.Click
        If ValidateOk() = False Then
            Exit Sub
        End If

        Dim frm As New LedgerShow
        ' The LedgerShow window's ShowDocument events are re-raised as this form's own
        ' ShowDocument. Callers only need to handle this panel.
        AddHandler frm.ShowDocument, AddressOf frmLedgerShow_ShowDocument

        With txtItemDescription.AutoCompleteCustomSource
            ' Matching is against the exact text, so a repeated search adds no duplicate
            ' suggestion.
            If .IndexOf(txtItemDescription.Text) < 0 Then
                .Add(txtItemDescription.Text)
            End If
        End With

        frm.MdiParent = Me.MdiParent

        ' The new window shares this form's MDI parent and has this form as owner.
        frm.Show(Me, Nothing)
    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        If ValidateOk() = False Then
            Exit Sub
        End If
        ' Unlike btnShow, this does not forward ShowDocument and does not record the description
        ' as a suggestion. It shows the ledger and then clicks its print button.
        Dim frm As New LedgerShow
        frm.MdiParent = Me.MdiParent
        frm.Show(Me, Nothing)
        frm.btnPrint.PerformClick()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub miShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miShow.Click
        btnShow_Click(sender, e)
    End Sub

    Private Sub miPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miPrint.Click
        btnPrint_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Each bound is checked on its own, so at the edge only one may move. For example, with
    ''' FirstDocNumber 1, From 1 and To 5 become From 1 and To 4.
    ''' </summary>
    Private Sub btnNumberPrev_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNumberPrev.Click
        If txtNumberFrom.Value > FirstDocNumber Then txtNumberFrom.Value -= 1
        If txtNumberTo.Value > FirstDocNumber Then txtNumberTo.Value -= 1
    End Sub

    Private Sub btnNumberNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNumberNext.Click
        If txtNumberFrom.Value < LastDocNumber Then txtNumberFrom.Value += 1
        If txtNumberTo.Value < LastDocNumber Then txtNumberTo.Value += 1
    End Sub

    ''' <summary>
    ''' Collapses the range to a single number by making From equal to To. btnNumberCopyTo does the
    ''' reverse.
    ''' </summary>
    Private Sub btnNumberCopyFrom_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNumberCopyFrom.Click
        txtNumberFrom.Value = txtNumberTo.Value
    End Sub

    Private Sub btnNumberCopyTo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNumberCopyTo.Click
        txtNumberTo.Value = txtNumberFrom.Value
    End Sub

    ''' <summary>
    ''' Same independent clamping as the number buttons, against the cached user-number bounds.
    ''' </summary>
    Private Sub btnUserPrev_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUserPrev.Click
        If txtUserFrom.Value > FirstDocUser Then txtUserFrom.Value -= 1
        If txtUserTo.Value > FirstDocUser Then txtUserTo.Value -= 1
    End Sub

    Private Sub btnUserNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUserNext.Click
        If txtUserFrom.Value < LastDocUser Then txtUserFrom.Value += 1
        If txtUserTo.Value < LastDocUser Then txtUserTo.Value += 1
    End Sub

    Private Sub btnUserCopyFrom_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUserCopyFrom.Click
        txtUserFrom.Value = txtUserTo.Value
    End Sub

    Private Sub btnUserCopyTo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUserCopyTo.Click
        txtUserTo.Value = txtUserFrom.Value
    End Sub

    ''' <summary>
    ''' Amounts step by 1 and are clamped between zero and LastValue. Each bound is checked
    ''' separately.
    ''' </summary>
    Private Sub btnDebitPrev_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDebitPrev.Click
        If txtValueFrom.Value > 0 Then txtValueFrom.Value -= 1
        If txtValueTo.Value > 0 Then txtValueTo.Value -= 1
    End Sub

    Private Sub btnDebitNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDebitNext.Click
        If txtValueFrom.Value < LastValue Then txtValueFrom.Value += 1
        If txtValueTo.Value < LastValue Then txtValueTo.Value += 1
    End Sub

    Private Sub btnDebitCopyFrom_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDebitCopyFrom.Click
        txtValueFrom.Value = txtValueTo.Value
    End Sub

    Private Sub btnDebitCopyTo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDebitCopyTo.Click
        txtValueTo.Value = txtValueFrom.Value
    End Sub

    ''' <summary>
    ''' Shifts both dates by one day. No check keeps them inside the cached first and last document
    ''' dates.
    ''' </summary>
    Private Sub btnDatePrev_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrevDay.Click
        txtDateFrom.AddDay(-1)
        txtDateTo.AddDay(-1)
    End Sub

    ''' <summary>
    ''' Runs on every close, including cancel. When Load has read the suggestions, it creates the
    ''' Data folder if needed and overwrites the qc file with the whole suggestion list.
    ''' </summary>
    Private Sub DocSearchPanel_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        If Not SuggestionsLoaded Then Exit Sub
        With txtItemDescription.AutoCompleteCustomSource
            Dim Filename As String = Application.StartupPath & "\Data"
            If IO.Directory.Exists(Filename) = False Then
                IO.Directory.CreateDirectory(Filename)
            End If
            ' The whole suggestion collection is written, replacing the file. The saved order is
            ' the collection's current order.
            Filename = Filename & "\qc"


            Dim ds As New AccWinData.dsQuickList
            For Each str As String In txtItemDescription.AutoCompleteCustomSource
                ' Each suggestion fills both columns of the new row, and Load reads it back from
                ' Title.
                ds.dtQuickList.AdddtQuickListRow(str, str)
            Next
            ' IgnoreSchema writes data only. Load reads that back into a fresh dsQuickList, which
            ' supplies the schema.
            ds.WriteXml(Filename, Data.XmlWriteMode.IgnoreSchema)
        End With
    End Sub

    Private Sub GroupBox1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox1.Enter

    End Sub

    ''' <summary>
    ''' Mirror of btnDatePrev_Click, moving both dates forward one day.
    ''' </summary>
    Private Sub btnDateNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNextDay.Click
        txtDateFrom.AddDay(1)
        txtDateTo.AddDay(1)
    End Sub

    ''' <summary>
    ''' Makes the From date equal to the To date. btnDateCopyTo_Click copies the other way.
    ''' </summary>
    Private Sub btnDateCopyFrom_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDateCopyFrom.Click
        txtDateFrom.DateValue = txtDateTo.DateValue
    End Sub

    Private Sub btnDateCopyTo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDateCopyTo.Click
        txtDateTo.DateValue = txtDateFrom.DateValue
    End Sub

End Class
