Imports System.Data.SqlClient
Imports AccWin.AccTools
Imports FenletorLib
''' <summary>
''' The goods account (حساب مواد) of one or more accounts: the goods received from and issued to
''' them on the warehouse forms, per goods, with quantities and values. Slot i of the four ID arrays
''' is one account (its levels that are not 0 must match the form's person); the goods IDs, when
''' not 0, keep only goods under that goods account; DocIDs ("#" & ID & "#" ...), when given,
''' leaves out the lines written into other vouchers.
''' </summary>
Public Class AccountInfo

    ''' <summary>
    ''' The account is preselected in acAccount only when nothing is selected yet. The IDs are then
    ''' wrapped into one-slot arrays for the array overload.
    ''' </summary>
    Public Overloads Function ShowDialog(ByVal TotalID As Long, ByVal ControlID As Long, ByVal DetailID1 As Long, ByVal DetailID2 As Long, ByVal GoodsTotalID As Long, ByVal GoodsControlID As Long, ByVal GoodsDetailID1 As Long, ByVal GoodsDetailID2 As Long, ByVal DocIDs As String) As DialogResult
        If acAccount.SelectedRow Is Nothing Then acAccount.SetSelected(TotalID, ControlID, DetailID1, DetailID2)
        Return ShowDialog(New Long() {TotalID}, New Long() {ControlID}, New Long() {DetailID1}, New Long() {DetailID2}, GoodsTotalID, GoodsControlID, GoodsDetailID1, GoodsDetailID2, DocIDs)
    End Function

    ''' <summary>
    ''' Fill reads the arrays from 0 to TotalID.Length - 1, so the other three must be at least that
    ''' long. If Fill throws, the error is shown and the dialog still opens with whatever dtGoods
    ''' holds.
    ''' </summary>
    Public Overloads Function ShowDialog(ByVal TotalID() As Long, ByVal ControlID() As Long, ByVal DetailID1() As Long, ByVal DetailID2() As Long, ByVal GoodsTotalID As Long, ByVal GoodsControlID As Long, ByVal GoodsDetailID1 As Long, ByVal GoodsDetailID2 As Long, ByVal DocIDs As String) As DialogResult
        Try
            Me.Cursor = Cursors.WaitCursor
            ' The goods levels are passed as one array in the order total, control, detail 1,
            ' detail 2.
            Fill(TotalID, ControlID, DetailID1, DetailID2, New Long() {GoodsTotalID, GoodsControlID, GoodsDetailID1, GoodsDetailID2}, DocIDs)
        Catch ex As Exception
            azExceptionShow.Show(ex)
        Finally
            Me.Cursor = Cursors.Default
        End Try
        Return MyBase.ShowDialog()
    End Function

    ''' <summary>The goods lines of the accounts, summed per goods into dtGoods.</summary>
    Public Sub Fill(ByVal TotalID() As Long, ByVal ControlID() As Long, ByVal DetailID1() As Long, ByVal DetailID2() As Long, ByVal Goods() As Long, ByVal DocIDs As String)
        ' Index i of these column arrays pairs with level i of the ID arrays and the goods array.
        Dim Person() As String = {"w.PersonTotalID", "w.PersonControlID", "w.PersonDetailID1", "w.PersonDetailID2"}
        Dim GoodsColumns() As String = {"d.OrderTotalID", "d.OrderControlID", "d.OrderDetailID1", "d.OrderDetailID2"}
        ' Emptied first, so an early exit below leaves an empty list rather than the previous
        ' result.
        dtGoods.Clear()
        Using cmd As New SqlCommand()
            Dim Accounts As String = ""
            ' Each slot becomes an AND group of its non-zero levels, and the groups are joined by
            ' OR. Example: slot 0 with TotalID 5 and ControlID 7 gives "(w.PersonTotalID=@a0_0 AND
            ' w.PersonControlID=@a0_1)", where Substring(5) drops the leading " AND ".
            For i As Integer = 0 To TotalID.Length - 1
                Dim IDs() As Long = {TotalID(i), ControlID(i), DetailID1(i), DetailID2(i)}
                Dim One As String = ""
                For Level As Integer = 0 To 3
                    If IDs(Level) <> 0 Then
                        One &= " AND " & Person(Level) & "=@a" & i & "_" & Level
                        cmd.Parameters.AddWithValue("@a" & i & "_" & Level, IDs(Level))
                    End If
                Next
                ' A slot whose four IDs are all 0 adds no group, so it never widens the filter to
                ' every person.
                If One <> "" Then Accounts &= " OR (" & One.Substring(5) & ")"
            Next
            ' If every slot is all zeros, no query runs and dtGoods stays empty.
            If Accounts = "" Then Exit Sub
            ' Substring(4) drops the leading " OR " of the first group.
            Dim Filter As String = "(" & Accounts.Substring(4) & ")"
            ' Non-zero goods levels narrow the result with AND, and all-zero goods keep every
            ' goods.
            For Level As Integer = 0 To 3
                If Goods(Level) <> 0 Then
                    Filter &= " AND " & GoodsColumns(Level) & "=@g" & Level
                    cmd.Parameters.AddWithValue("@g" & Level, Goods(Level))
                End If
            Next
            cmd.CommandText = "SELECT d.OrderTotalID, d.OrderControlID, d.OrderDetailID1, d.OrderDetailID2, ISNULL(d.DocHeaderID, 0) AS DocHeaderID, w.InOROut, d.Request, d.TotalPrice " &
                              "FROM AccWarehouseDetails d WITH(NOLOCK) INNER JOIN AccWarehouse w WITH(NOLOCK) ON w.ID = d.WarehouseID WHERE " & Filter
            cmd.Connection = SharedData.MainConnection
            Dim Lines As New DataTable
            Using da As New SqlDataAdapter(cmd)
                da.Fill(Lines)
            End Using
            For Each Line As DataRow In Lines.Rows
                ' Lines without a voucher (DocHeaderID 0 through ISNULL) are always kept. When
                ' DocIDs is given, a line in a voucher is kept only if "#id#" occurs in DocIDs;
                ' for example "#12#" is found in "#3#12#".
                If Not String.IsNullOrEmpty(DocIDs) AndAlso CLng(Line("DocHeaderID")) > 0 AndAlso Not DocIDs.Contains("#" & CLng(Line("DocHeaderID")) & "#") Then Continue For
                ' Goods are grouped by their four order IDs joined with commas, e.g. "10,4,0,0".
                ' Rows.Find needs Key to be dtGoods' primary key.
                Dim Key As String = Line("OrderTotalID") & "," & Line("OrderControlID") & "," & Line("OrderDetailID1") & "," & Line("OrderDetailID2")
                Dim GoodsRow As DataRow = dtGoods.Rows.Find(Key)
                If GoodsRow Is Nothing Then
                    GoodsRow = dtGoods.NewRow
                    GoodsRow("Key") = Key
                    ' Code and Title stay null when the goods account is not found in the list.
                    Dim Acc As AccWinData.dsAccounts.AccListRow = SharedData.FindAccListRow(CLng(Line("OrderTotalID")), CLng(Line("OrderControlID")), CLng(Line("OrderDetailID1")), CLng(Line("OrderDetailID2")))
                    If Acc IsNot Nothing Then
                        GoodsRow("Code") = Acc.Code
                        GoodsRow("Title") = Acc.Title
                    End If
                    ' The totals start at 0 so that the additions below never meet null.
                    GoodsRow("InCount") = 0D : GoodsRow("OutCount") = 0D : GoodsRow("InValue") = 0D : GoodsRow("OutValue") = 0D
                    dtGoods.Rows.Add(GoodsRow)
                End If
                ' WareTypeInputs is trimmed of its parentheses and split on commas, and the codes
                ' are compared exactly as strings, so a space after a comma would prevent a match.
                ' Every other InOROut value counts as output.
                If AccTypes.WareTypeInputs.Trim("("c, ")"c).Split(","c).Contains(CStr(Line("InOROut"))) Then
                    GoodsRow("InCount") = CDec(GoodsRow("InCount")) + CDec(Line("Request"))
                    GoodsRow("InValue") = CDec(GoodsRow("InValue")) + CDec(Line("TotalPrice"))
                Else
                    GoodsRow("OutCount") = CDec(GoodsRow("OutCount")) + CDec(Line("Request"))
                    GoodsRow("OutValue") = CDec(GoodsRow("OutValue")) + CDec(Line("TotalPrice"))
                End If
                ' Recomputed after each line, so it is current when the loop ends; e.g. in 10 and
                ' out 4 leave 6. Only counts get a remainder here, not values.
                GoodsRow("RemCount") = CDec(GoodsRow("InCount")) - CDec(GoodsRow("OutCount"))
            Next
        End Using
    End Sub
End Class
