' Collects filters for a warehouse report (a date range or a document-number range, an optional
' account and a list of warehouse numbers). From these it either opens a
' WarehouseMarkazHazinehShow window or fills a dsReports2 for WarehouseMarkazHazinehPrint. Load
' seeds the ranges from a Warehouse instance, and the radio buttons decide which range PrepareData
' turns into a WHERE clause. PrepareData appends that clause to the adapter's stored select text,
' binds the warehouse numbers as parameters, fills ViwAccWarehouse and then restores the command.
' ShowDocument events from each opened show window are passed on to this panel's own subscribers.
Imports AccWin.AccReports.LedgerShow


Public Class WarehouseMarkazHazinehPanel
    Inherits AccTools.BaseForm

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' The current mask of the end-date box is the only thing checked. If it already equals the
        ' company mask, neither picker's IsShamsi is touched either.
        If Me.txtDateTo.Mask <> AccTools.SharedData.AppConfig.Company.TarikhMask _
        Then
            Me.txtDateTo.IsShamsi = AccTools.SharedData.AppConfig.Company.TarikhShamsi
            Me.txtDateTo.Mask = AccTools.SharedData.AppConfig.Company.TarikhMask
            Me.txtDateFrom.IsShamsi = AccTools.SharedData.AppConfig.Company.TarikhShamsi
            Me.txtDateFrom.Mask = AccTools.SharedData.AppConfig.Company.TarikhMask
        End If
    End Sub

    Private Sub WarehouseMarkazHazineh_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Returns before the Warehouse queries so the designer never reaches the database.
        If DesignMode Then
            Return
        End If

        ' The Warehouse object is disposed when the Using block ends. The empty-string argument is
        ' passed to both date lookups unchanged.
        Using War As New Warehouse

            Me.Cursor = Cursors.WaitCursor
            Me.txtDateTo.DateValue = New FenletorLib.PersianDate(War.GetLastDate(""))
            Me.txtDateFrom.DateValue = New FenletorLib.PersianDate(War.GetFirstDate(""))

            ' A year of 0 is taken to mean no usable date, so a default-constructed PersianDate is
            ' used instead.
            If Me.txtDateFrom.DateValue.Year = 0 Then
                Me.txtDateFrom.DateValue = New FenletorLib.PersianDate
            End If
            If Me.txtDateTo.DateValue.Year = 0 Then
                Me.txtDateTo.DateValue = New FenletorLib.PersianDate
            End If

            ' Both spinners share the bounds 0 to GetLastNumber(). The initial selection spans
            ' that whole range, so the report starts unfiltered by number.
            Me.txtDocFrom.Minimum = 0
            Me.txtDocFrom.Maximum = War.GetLastNumber()

            Me.txtDocTo.Minimum = Me.txtDocFrom.Minimum
            Me.txtDocTo.Maximum = Me.txtDocFrom.Maximum

            Me.txtDocFrom.Value = Me.txtDocFrom.Minimum
            Me.txtDocTo.Value = Me.txtDocFrom.Maximum

            Me.Cursor = Cursors.Default

        End Using

        ' When the user's access lists warehouses, the box is filled with them and locked so the
        ' filter cannot be changed. An empty list leaves the box editable.
        Me.txtWarehouse.Text = AccTools.PublicValues.CurUser.Access.Warehouses
        If Me.txtWarehouse.Text.Trim.Length > 0 Then
            Me.txtWarehouse.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Handles both radio buttons, so exactly one of the two range panels is enabled at any time.
    ''' </summary>
    Private Sub rbByDate_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbByDate.CheckedChanged, rbByDocNo.CheckedChanged

        Me.pnlByDate.Enabled = Me.rbByDate.Checked
        Me.pnlByDocNo.Enabled = Not Me.pnlByDate.Enabled

    End Sub

    Private Function ValidateOk() As Boolean

        ' The check only applies while the account picker is enabled. Without a selected account a
        ' Yes/No prompt appears, and only Yes lets the report go ahead.
        If Me.acAccount.Enabled AndAlso Me.acAccount.SelectedRow Is Nothing Then
            Return FenletorLib.AzMsgBox.Show("حساب مشخص نشده است." & vbCrLf & vbCrLf _
& "در شرایط عادی، گزارش مفیدی بدست نخواهد آمد." & vbCrLf _
      & vbCrLf & "در ضمن ممكن است تهیه گزارش زمانبر باشد." & vbCrLf _
            & vbCrLf & vbCrLf _
            & "آیا می" & ChrW(&H200C) & "خواهید دفتر همه كالاها یكجا آوره شود؟", "توجه نمایید", MessageBoxButtons.YesNo) _
            = DialogResult.Yes
        Else
            Return True
        End If
    End Function

    ''' <summary>
    ''' Subscribers of this panel get the ShowDocument events raised by any show window that
    ''' ShowReport opens.
    ''' </summary>
    Public Event ShowDocument As LedgerShow.ShowDocHandler

    Private Sub frmWarehouseMarkazHazinehShow_ShowDocument(ByVal sender As Object, ByVal e As LedgerShow.ShowDocEvent)

        RaiseEvent ShowDocument(sender, e)

    End Sub
    Private Sub btnShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShow.Click

        ' Focus returns to the account title, with its text selected, before the report window
        ' opens.
        Me.acAccount.txtTitle.Focus()
        Me.acAccount.txtTitle.SelectAll()
        ShowReport()

    End Sub

    Public Sub ShowReport()
        ' Each call opens a new show window as an MDI child of this form's parent, owned by this
        ' form, with its ShowDocument routed through this panel.
        If ValidateOk() Then
            Dim Sh As New WarehouseMarkazHazinehShow
            AddHandler Sh.ShowDocument, AddressOf frmWarehouseMarkazHazinehShow_ShowDocument
            Sh.MdiParent = Me.MdiParent
            Sh.Show(Me)

        End If
    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click

        Dim DlgPrintOptions As New AccTools.PrinterOptions()

        ' A4 landscape is disabled in the print options dialog; the print has an A4 portrait layout only.
        DlgPrintOptions.SetEnablePaper(AccTools.PrinterOptions.PaperType.A4Landscape, False)
        DlgPrintOptions.SetEnablePaper(AccTools.PrinterOptions.PaperType.A4Portrait, True)
        ' Alternate-row and multi-line options stay available to the user.
        DlgPrintOptions.cbUseAlternate.Enabled = True
        DlgPrintOptions.cbMultiLine.Enabled = True

        If DlgPrintOptions.ShowDialog = Windows.Forms.DialogResult.OK Then
            Dim rText As String
            Dim rFrom As String
            Dim rTo As String
            Dim rAccName As String
            Dim rAccCode As String

            Dim Print As New WarehouseMarkazHazinehPrint()
            Dim ds As AccWinData.dsReports2 = New AccWinData.dsReports2()

            ' The print uses the same filtered rows that PrepareData loads for the current
            ' selections.
            Call PrepareData(ds)

            rText = "دفتــر مركز هزینه"

            ' Header labels show the selected account's title and code, or a placeholder label
            ' when no account is chosen.
            If Not Me.acAccount.SelectedRow Is Nothing Then
                With CType(Me.acAccount.SelectedRow, AccWinData.dsAccounts.AccListRow)
                    rAccName = "نـام:" + .Title
                    rAccCode = "كـد:" + .Code
                End With
            Else
                rAccName = "نـام: همه"
                rAccCode = "كـد:"
            End If

            ' Date mode formats both dates with the company date settings and "/" as separator.
            ' Number mode prints the two document numbers.
            If rbByDate.Checked Then
                rFrom = "از تاریخ: " + _
                    txtDateFrom.DateValue.Value _
                    (AccTools.SharedData.AppConfig.Company.TarikhShamsi, False, Not AccTools.SharedData.AppConfig.Company.TarikhBaGharn, "/")

                rTo = "تا تاریخ: " + _
                    txtDateTo.DateValue.Value _
                    (AccTools.SharedData.AppConfig.Company.TarikhShamsi, False, Not AccTools.SharedData.AppConfig.Company.TarikhBaGharn, "/")
            Else
                rFrom = "از سند:" & txtDocFrom.Value
                rTo = "تا سند:" & txtDocTo.Value
            End If

            ' Hands the filled view table, the header texts and the chosen print options to the
            ' print form under the same MDI parent.
            Print.ShowReport(rText, ds.ViwAccWarehouse, rFrom, rTo, rAccName, rAccCode, DlgPrintOptions, MdiParent)
        End If
    End Sub

    ''' <summary>
    ''' The menu item reuses the button handler, so focus handling and validation are the same.
    ''' </summary>
    Private Sub miShow_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miShow.Click
        btnShow_Click(sender, e)
    End Sub

    Private Sub WarehouseMarkazHazineh_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' Focus goes to the account title, or to the start date when the account picker is
        ' disabled.
        If Me.acAccount.Enabled Then
            Me.acAccount.txtTitle.Focus()
        Else
            Me.txtDateFrom.Focus()
        End If
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Public Sub PrepareData(ByRef ds As AccWinData.dsReports2)
        Dim CondDoc As String = String.Empty
        Dim CondPer As String = String.Empty
        ' The end bound is exclusive and moved one day later, so "to D" becomes "Date < D+1" and
        ' any time on day D still matches. The yyyy/MM/dd invariant-culture text matches SQL
        ' Server's style 111.
        If Me.rbByDate.Checked Then
            CondDoc = " Date >= " & _
                     " Convert(datetime,'" & txtDateFrom.DateValue.GeorgianValue.ToString("yyyy/MM/dd", Globalization.CultureInfo.InvariantCulture) & "', 111) AND " & _
                     "Date < Convert(datetime,'" & txtDateTo.DateValue.GeorgianValue.AddDays(1).ToString("yyyy/MM/dd", Globalization.CultureInfo.InvariantCulture) & "', 111)"
            CondPer = " DocDate >= " & _
                     " Convert(datetime,'" & txtDateFrom.DateValue.GeorgianValue.ToString("yyyy/MM/dd", Globalization.CultureInfo.InvariantCulture) & "', 111) AND " & _
                     "DocDate < Convert(datetime,'" & txtDateTo.DateValue.GeorgianValue.AddDays(1).ToString("yyyy/MM/dd", Globalization.CultureInfo.InvariantCulture) & "', 111)"
        Else
            ' Number mode includes both ends of the range.
            CondDoc = " Number >= " & Me.txtDocFrom.Value & " AND " & _
                                "Number <=" & Me.txtDocTo.Value
            CondPer = CondDoc
        End If

        ' The account filter works on the Other* columns of the query. TotalID is always added,
        ' while control and detail IDs are added only when greater than zero, so a higher-level
        ' account matches every sub-level under it.
        If Not Me.acAccount.SelectedRow Is Nothing Then
            With CType(Me.acAccount.SelectedRow, AccWinData.dsAccounts.AccListRow)
                CondDoc = CondDoc + " AND OtherTotalID=" + .TotalID.ToString
                If .ControlID > 0 Then
                    CondDoc = CondDoc + " AND OtherControlID=" + .ControlID.ToString
                End If
                If .DetailID1 > 0 Then
                    CondDoc = CondDoc + " AND OtherDetailID1=" + .DetailID1.ToString
                End If
                If .DetailID2 > 0 Then
                    CondDoc = CondDoc + " AND OtherDetailID2=" + .DetailID2.ToString
                End If


                CondPer = CondPer + " AND TotalID=" + .TotalID.ToString
                If .ControlID > 0 Then
                    CondPer = CondPer + " AND ControlID=" + .ControlID.ToString
                End If
                If .DetailID1 > 0 Then
                    CondPer = CondPer + " AND DetailID1=" + .DetailID1.ToString
                End If
                If .DetailID2 > 0 Then
                    CondPer = CondPer + " AND DetailID2=" + .DetailID2.ToString
                End If
            End With
        End If

        Dim WarehouseNos As String() = Nothing
        If Me.txtWarehouse.Text.Trim.Length > 0 Then
            ' Spaces are removed and the letter "و" is treated like a comma. For example, "3 و
            ' 5,7" becomes "3,5,7", which gives parameters @WarehouseNo0, @WarehouseNo1 and
            ' @WarehouseNo2.
            WarehouseNos = Me.txtWarehouse.Text.Replace(" ", "").Replace("و", ",").Split(","c)
            Dim ParamNames(WarehouseNos.Length - 1) As String
            For Index As Integer = 0 To WarehouseNos.Length - 1
                ParamNames(Index) = "@WarehouseNo" & Index
            Next
            CondDoc += " AND WarehouseNo in (" & String.Join(",", ParamNames) & ")"
        End If

        Me.daViwAccWarehouse.SelectCommand.Connection = AccTools.SharedData.MainConnection
        ' The saved base text and the Finally block let the next call append to a clean command,
        ' even if Fill throws. Clearing the parameters drops the warehouse numbers bound by this
        ' call.
        Dim tmpsql As String = Me.daViwAccWarehouse.SelectCommand.CommandText

        Try
            Me.daViwAccWarehouse.SelectCommand.CommandText += " Where " + CondDoc
            If WarehouseNos IsNot Nothing Then
                For Index As Integer = 0 To WarehouseNos.Length - 1
                    Me.daViwAccWarehouse.SelectCommand.Parameters.AddWithValue("@WarehouseNo" & Index, WarehouseNos(Index))
                Next
            End If
            ' Constraint checking is turned off before the fill loads rows into the typed table.
            ds.EnforceConstraints = False

            Me.daViwAccWarehouse.Fill(ds.ViwAccWarehouse)
        Finally
            Me.daViwAccWarehouse.SelectCommand.CommandText = tmpsql
            Me.daViwAccWarehouse.SelectCommand.Parameters.Clear()
        End Try

        ' The view sorts by the same key the filter used, with InOROut breaking ties within a date
        ' or document number.
        If Me.rbByDate.Checked Then
            ds.ViwAccWarehouse.DefaultView.Sort = "Date, InOROut"
        Else
            ds.ViwAccWarehouse.DefaultView.Sort = "Number, InOROut"
        End If
    End Sub

    Private Sub Label8_Click(sender As Object, e As EventArgs) Handles Label8.Click

    End Sub
End Class
