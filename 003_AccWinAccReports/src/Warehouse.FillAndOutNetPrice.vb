' Loads warehouse voucher headers (AccWarehouse) and their detail rows from SQL Server into a
' dsDoc dataset, zeroes reference columns that point at missing parent rows, and recomputes the
' net price of outgoing detail rows. Every query method follows one pattern: build a SqlCommand on
' the shared Connection, enlist it in LockTrans when OpenConn returns True, load the results with
' OverwriteChanges, and call CloseConn in a Finally block. RecalculateOutNetPrice drives the main
' path. It calls FillByDateOutputs, walks the loaded headers in date order, asks ComputeNetPrice
' for each chosen detail row's price, logs every change to a CSV file, writes the new price back,
' and calls Save. Fill runs ClearErrors before it loads anything, so dangling IDs are already zero
' when its tables are filled.
Imports FenletorLib
Imports AccWin.AccTools
Imports AccWinData
Imports AccWin.Tools
Imports System.Data.SqlClient

Partial Public Class Warehouse : Implements IDisposable

    ''' <summary>
    ''' Finds the first detail row whose header has InOROut=0 and whose four order IDs match Order.
    ''' It returns that row's NetPrice and passes RequestUnit back through Unit. When no row
    ''' matches, Unit becomes 0, and Return Nothing on a Decimal yields 0.
    ''' </summary>
    Public Function GetLastNextPrice(ByVal Order As dsAccounts.AccListRow, ByRef Unit As Integer) As Decimal
        Dim Cmd As New SqlCommand("SELECT TOP 1 * " _
                                  & "FROM AccWarehouseDetails With(NOLOCK) WHERE WarehouseID In (Select id from AccWarehouse where InOROut=0) And " _
                                  & "OrderTotalID=" _
                                  & Order.TotalID _
                                  & " And OrderControlID=" _
                                  & Order.ControlID _
                                  & " And OrderDetailID1=" _
                                  & Order.DetailID1 _
                                  & " And OrderDetailID2=" _
                                  & Order.DetailID2, Connection)
        ' The query gets the same number of seconds as the connection's connect timeout.
        Cmd.CommandTimeout = Connection.ConnectionTimeout
        Using DT As New dsDoc.AccWarehouseDetailsDataTable()
            ' When OpenConn returns True, the command runs inside the shared LockTrans
            ' transaction; otherwise it runs on the connection alone.
            If OpenConn() Then
                Cmd.Transaction = LockTrans
            End If

            Try
                ' DataTable.Load reads the reader to the end and closes it. The Finally block
                ' below then calls CloseConn, even if the load throws.
                DT.Load(Cmd.ExecuteReader(CommandBehavior.SequentialAccess), LoadOption.OverwriteChanges)

                If DT.Count > 0 Then
                    Unit = DT(0).RequestUnit
                    Return DT(0).NetPrice
                Else
                    Unit = 0
                    Return Nothing
                End If
            Finally
                CloseConn()
            End Try
        End Using
    End Function

    ''' <summary>
    ''' Returns the header most recently updated by UserID, choosing by UpdateDate in descending
    ''' order, or Nothing when that user has no headers.
    ''' </summary>
    Public Function GetLastWarehouse(ByVal UserID As Long) As dsDoc.AccWarehouseRow
        Dim Cmd As New SqlCommand("Select TOP 1 * " _
                                  & "FROM AccWarehouse With(NOLOCK) WHERE Updater=" & UserID _
                                  & " ORDER BY UpdateDate DESC", Connection)
        Cmd.CommandTimeout = Connection.ConnectionTimeout
        Dim DT As New dsDoc.AccWarehouseDataTable()
        If OpenConn() Then
            Cmd.Transaction = LockTrans
        End If

        Try
            DT.Load(Cmd.ExecuteReader(CommandBehavior.SequentialAccess), LoadOption.OverwriteChanges)

            If DT.Count > 0 Then
                Return DT(0)
            Else
                Return Nothing
            End If
        Finally
            CloseConn()
        End Try
    End Function

    ''' <summary>
    ''' Loads into a new dsDoc with constraints turned off, so headers load without their related
    ''' rows. DataTable.Select() with no filter then returns every loaded header.
    ''' </summary>
    Public Function [Select](ByVal WhereStr As String) As dsDoc.AccWarehouseRow()
        Dim ds As New dsDoc
        ds.EnforceConstraints = False
        [Select](WhereStr, ds)
        Return ds.AccWarehouse.Select()
    End Function

    ''' <summary>
    ''' WhereStr is placed after WHERE exactly as given, so the caller must pass a complete SQL
    ''' condition. Rows load into the caller's dataset, and rows with a matching primary key are
    ''' overwritten.
    ''' </summary>
    Public Sub [Select](ByVal WhereStr As String, ByVal ds As dsDoc)
        Dim Cmd As New SqlCommand("Select * " _
                                  & "FROM AccWarehouse With(NOLOCK) WHERE " _
                                  & WhereStr, Connection)
        Cmd.CommandTimeout = Connection.ConnectionTimeout
        If OpenConn() Then
            Cmd.Transaction = LockTrans
        End If

        Try
            ds.AccWarehouse.Load(Cmd.ExecuteReader(), LoadOption.OverwriteChanges)
        Finally
            CloseConn()
        End Try
    End Sub

    ''' <summary>
    ''' Reloads the dataset from scratch. It empties every table, zeroes dangling references through
    ''' ClearErrors, loads five tables in full, and then switches constraint checking back on.
    ''' </summary>
    Public Sub Fill(ByVal ds As dsDoc)
        Dim Cmd As New SqlCommand("", Connection)
        Cmd.CommandTimeout = Connection.ConnectionTimeout

        If OpenConn() Then
            Cmd.Transaction = LockTrans
        End If

        Try
            ds.Clear()
            ClearErrors()

            ' Constraints stay off while the tables load one after another, so a detail row whose
            ' parent is not yet loaded does not fail during the load.
            ds.EnforceConstraints = False

            Cmd.CommandText = "Select * " _
                              & "FROM AccWarehouse With(NOLOCK)"
            ds.AccWarehouse.Load(Cmd.ExecuteReader(), LoadOption.OverwriteChanges)

            Cmd.CommandText = "Select * " _
                              & "FROM AccWarehouseDetails With(NOLOCK)"
            ds.AccWarehouseDetails.Load(Cmd.ExecuteReader(), LoadOption.OverwriteChanges)

            Cmd.CommandText = "Select * " _
                              & "FROM ViwAccWarehouseDetails With(NOLOCK)"
            ds.ViwAccWarehouseDetails.Load(Cmd.ExecuteReader(), LoadOption.OverwriteChanges)

            Cmd.CommandText = "Select * " _
                              & "FROM AccDocItem With(NOLOCK)"
            ds.AccDocItem.Load(Cmd.ExecuteReader(), LoadOption.OverwriteChanges)

            Cmd.CommandText = "Select * " _
                              & "FROM AccDocHeader With(NOLOCK)"
            ds.AccDocHeader.Load(Cmd.ExecuteReader(), LoadOption.OverwriteChanges)

            ' Turning constraints back on checks every loaded row against the dataset's keys and
            ' relations. A violation throws here, and the Finally block still closes the
            ' connection.
            ds.EnforceConstraints = True
        Finally
            CloseConn()
        End Try
    End Sub

    ''' <summary>
    ''' Checks seven reference columns in turn. For each one it counts rows whose value matches no
    ''' id in the parent table and, only when that count is above zero, sets those values to 0. The
    ''' return value is the sum of all seven counts. Rows already reset hold 0, so unless the parent
    ''' table has an id of 0 they match again and are counted on every later call.
    ''' </summary>
    Public Function ClearErrors() As Integer
        Dim Cmd As New SqlCommand("", Connection)
        ' Uses a fixed 30-second timeout rather than the connection timeout used elsewhere.
        Cmd.CommandTimeout = 30
        Dim cElement As Object
        Dim n As Integer = 0

        If OpenConn() Then Cmd.Transaction = LockTrans
        Try
            '------------------ Update AccWarehouse resetting mistaken parents.
            Cmd.CommandText = "Select Count(TakhfifDocHeaderID) " _
                              & "FROM AccWarehouse With(NOLOCK) where Not TakhfifDocHeaderID In (Select id FROM AccDocHeader With(NOLOCK))"
            cElement = Cmd.ExecuteScalar()
            ' The guard lets only a real numeric result reach CInt.
            If cElement IsNot Nothing AndAlso cElement IsNot DBNull.Value Then
                If CInt(cElement) > 0 Then
                    n += CInt(cElement)
                    Cmd.CommandText = "UPDATE AccWarehouse Set TakhfifDocHeaderID=0 where Not TakhfifDocHeaderID In (Select id FROM AccDocHeader With(NOLOCK))"
                    cElement = Cmd.ExecuteNonQuery()
                End If
            End If

            Cmd.CommandText = "Select Count(HamlDocHeaderID) " _
                              & "FROM AccWarehouse With(NOLOCK) where Not HamlDocHeaderID In (Select id FROM AccDocHeader With(NOLOCK))"
            cElement = Cmd.ExecuteScalar()
            If cElement IsNot Nothing AndAlso cElement IsNot DBNull.Value Then
                If CInt(cElement) > 0 Then
                    n += CInt(cElement)
                    Cmd.CommandText = "UPDATE AccWarehouse Set HamlDocHeaderID=0 where Not HamlDocHeaderID In (Select id FROM AccDocHeader With(NOLOCK))"
                    cElement = Cmd.ExecuteNonQuery()
                End If
            End If

            Cmd.CommandText = "Select Count(TakhfifDocItemID) " _
                              & "FROM AccWarehouse With(NOLOCK) where Not TakhfifDocItemID In (Select id FROM AccDocItem With(NOLOCK))"
            cElement = Cmd.ExecuteScalar()
            If cElement IsNot Nothing AndAlso cElement IsNot DBNull.Value Then
                If CInt(cElement) > 0 Then
                    n += CInt(cElement)
                    Cmd.CommandText = "UPDATE AccWarehouse Set TakhfifDocItemID=0 where Not TakhfifDocItemID In (Select id FROM AccDocItem With(NOLOCK))"
                    cElement = Cmd.ExecuteNonQuery()
                End If
            End If

            Cmd.CommandText = "Select Count(HamlDocItemID) " _
                            & "FROM AccWarehouse With(NOLOCK) where Not HamlDocItemID In (Select id FROM AccDocItem With(NOLOCK))"
            cElement = Cmd.ExecuteScalar()
            If cElement IsNot Nothing AndAlso cElement IsNot DBNull.Value Then
                If CInt(cElement) > 0 Then
                    n += CInt(cElement)
                    Cmd.CommandText = "UPDATE AccWarehouse Set HamlDocItemID=0 where Not HamlDocItemID In (Select id FROM AccDocItem With(NOLOCK))"
                    cElement = Cmd.ExecuteNonQuery()
                End If
            End If

            '------------------ Update AccWarehouseDetails resetting mistaken parents.
            Cmd.CommandText = "Select Count(DocHeaderID) " _
                            & "FROM AccWarehouseDetails With(NOLOCK) where Not DocHeaderID In (Select id FROM AccDocHeader With(NOLOCK))"
            cElement = Cmd.ExecuteScalar()
            If cElement IsNot Nothing AndAlso cElement IsNot DBNull.Value Then
                If CInt(cElement) > 0 Then
                    n += CInt(cElement)
                    Cmd.CommandText = "UPDATE AccWarehouseDetails Set DocHeaderID=0 where Not DocHeaderID In (Select id FROM AccDocHeader With(NOLOCK))"
                    cElement = Cmd.ExecuteNonQuery()
                End If
            End If

            Cmd.CommandText = "Select Count(DocItemID) " _
                            & "FROM AccWarehouseDetails With(NOLOCK) where Not DocItemID In (Select id FROM AccDocItem With(NOLOCK))"
            cElement = Cmd.ExecuteScalar()
            If cElement IsNot Nothing AndAlso cElement IsNot DBNull.Value Then
                If CInt(cElement) > 0 Then
                    n += CInt(cElement)
                    Cmd.CommandText = "UPDATE AccWarehouseDetails Set DocItemID=0 where Not DocItemID In (Select id FROM AccDocItem With(NOLOCK))"
                    cElement = Cmd.ExecuteNonQuery()
                End If
            End If

            ' Detail rows whose WarehouseID matches no header are detached by setting WarehouseID
            ' to 0.
            Cmd.CommandText = "Select Count(WarehouseID) " _
                            & "from AccWarehouseDetails With(NOLOCK) where Not WarehouseID In (Select id FROM AccWarehouse With(NOLOCK))"
            cElement = Cmd.ExecuteScalar()
            If cElement IsNot Nothing AndAlso cElement IsNot DBNull.Value Then
                If CInt(cElement) > 0 Then
                    n += CInt(cElement)
                    Cmd.CommandText = "UPDATE AccWarehouseDetails Set WarehouseID=0 where Not WarehouseID In (Select id FROM AccWarehouse With(NOLOCK))"
                    cElement = Cmd.ExecuteNonQuery()
                End If
            End If

        Catch ex As Exception
            Throw
        Finally
            CloseConn()
        End Try
        Return n
    End Function

    ''' <summary>
    ''' Loads headers dated after DateFrom and up to DateTo, then their detail rows and view rows.
    ''' The lower bound is exclusive here, so a header dated exactly DateFrom is left out. The two
    ''' FillByDate variants below use &gt;= and include it.
    ''' </summary>
    Public Sub FillByDate(ByVal ds As dsDoc, ByVal DateFrom As Date, ByVal DateTo As Date, ByVal WarehouseNumbers As String, ByVal Type As Integer)
        Dim Cmd As New SqlCommand("", Connection)
        Cmd.CommandTimeout = Connection.ConnectionTimeout

        If OpenConn() Then
            Cmd.Transaction = LockTrans
        End If

        Try
            ds.EnforceConstraints = False
            ds.AccWarehouseDetails.Clear()
            ds.AccWarehouse.Clear()

            ' Both dates are formatted as yyyy/MM/dd in the invariant culture, and CONVERT style
            ' 111 reads that format back. Any time of day is dropped, so the upper bound compares
            ' against midnight of DateTo.
            Cmd.CommandText = "Select * FROM AccWarehouse With(NOLOCK) where [Date] > Convert(datetime, '" _
                              & DateFrom.ToString("yyyy/MM/dd", Globalization.CultureInfo.InvariantCulture) _
                              & "', 111) AND [Date] <= Convert(datetime, '" _
                              & DateTo.ToString("yyyy/MM/dd", Globalization.CultureInfo.InvariantCulture) _
                              & "', 111) "

            ' The comma-separated list becomes query parameters and is matched against
            ' WarehouseNo. The Outputs and Inputs variants match against WarehouseID instead.
            If WarehouseNumbers.Trim.Length > 0 Then
                Cmd.CommandText &= " AND WarehouseNo in (" & AddListParameters(Cmd, "wh", WarehouseNumbers) & ")"
            End If

            ' Type 1 gives InOrOut in (0,1000) and Type 2 gives (1,1001): Type-1 and Type+1000-1.
            ' Any other Type adds no filter.
            If Type = 1 Or Type = 2 Then
                Cmd.CommandText &= " AND InOrOut in (" & Type - 1 & "," & Type + 1000 - 1 & ")"
            End If
            ds.AccWarehouse.Load(Cmd.ExecuteReader(), LoadOption.OverwriteChanges)

            ' The ID text is placed directly after "in", so the query needs it to already be a
            ' parenthesised list.
            Dim IDList As String = GetIDList(ds.AccWarehouse, "ID", False)

            Cmd.CommandText = "SELECT * FROM AccWarehouseDetails WITH(NOLOCK)" _
                            & " where WarehouseID in " & IDList
            ds.AccWarehouseDetails.Load(Cmd.ExecuteReader(), LoadOption.OverwriteChanges)

            Cmd.CommandText = "SELECT * FROM ViwAccWarehouseDetails WITH(NOLOCK)" _
                            & " where WarehouseID in " & IDList
            ds.ViwAccWarehouseDetails.Load(Cmd.ExecuteReader(), LoadOption.OverwriteChanges)

        Finally
            CloseConn()
        End Try
    End Sub

    ''' <summary>
    ''' Loads headers from DateFrom to DateTo inclusive whose InOrOut is not in
    ''' AccTypes.WareTypeInputs. It then loads their detail rows and view rows, optionally limited
    ''' to a single item.
    ''' </summary>
    Public Sub FillByDateOutputs(ByVal ds As dsDoc, ByVal DateFrom As Date, ByVal DateTo As Date, ByVal WarehouseNumbers As String, ByVal acc As dsAccounts.AccListRow)
        Dim Cmd As New SqlCommand("", Connection)
        Cmd.CommandTimeout = Connection.ConnectionTimeout

        If OpenConn() Then
            Cmd.Transaction = LockTrans
        End If

        Try
            ds.EnforceConstraints = False
            ds.AccWarehouseDetails.Clear()
            ds.AccWarehouse.Clear()

            Cmd.CommandText = "SELECT * " _
                              & "FROM AccWarehouse WITH(NOLOCK)" _
                              & " where [Date] >= Convert(datetime, '" _
                              & DateFrom.ToString("yyyy/MM/dd", Globalization.CultureInfo.InvariantCulture) _
                              & "', 111) AND [Date] <= Convert(datetime, '" _
                              & DateTo.ToString("yyyy/MM/dd", Globalization.CultureInfo.InvariantCulture) _
                              & "', 111) "

            If WarehouseNumbers.Trim.Length > 0 Then
                Cmd.CommandText &= " AND WarehouseID in (" & AddListParameters(Cmd, "wh", WarehouseNumbers) & ")"
            End If

            ' WareTypeInputs follows "in" directly, so it is used as a parenthesised list.
            Cmd.CommandText &= " AND not InOrOut in " & AccTypes.WareTypeInputs

            ds.AccWarehouse.Load(Cmd.ExecuteReader(), LoadOption.OverwriteChanges)
            Dim IDList As String = GetIDList(ds.AccWarehouse, "ID", False)

            Dim Filter As String = ""
            ' OrderTotalID is always matched; the other three IDs are matched only when they are
            ' above zero, so a zero means any value. For example, TotalID 5, ControlID 3 and both
            ' detail IDs 0 give "OrderTotalID=5 AND OrderControlID=3 AND ". Each part ends in AND
            ' so that it can come before the WarehouseID condition.
            If acc IsNot Nothing Then
                Filter = "OrderTotalID=" & acc.TotalID & " AND "
                If acc.ControlID > 0 Then Filter &= "OrderControlID=" & acc.ControlID & " AND "
                If acc.DetailID1 > 0 Then Filter &= "OrderDetailID1=" & acc.DetailID1 & " AND "
                If acc.DetailID2 > 0 Then Filter &= "OrderDetailID2=" & acc.DetailID2 & " AND "
            End If

            ' The same item filter applies to both the detail table and the view, so their rows
            ' stay in step.
            Cmd.CommandText = "SELECT * FROM AccWarehouseDetails WITH(NOLOCK)" _
                            & " where " & Filter & "WarehouseID in " & IDList
            ds.AccWarehouseDetails.Load(Cmd.ExecuteReader(), LoadOption.OverwriteChanges)

            Cmd.CommandText = "SELECT * FROM ViwAccWarehouseDetails WITH(NOLOCK)" _
                              & " where " & Filter & "WarehouseID in " & IDList
            ds.ViwAccWarehouseDetails.Load(Cmd.ExecuteReader(), LoadOption.OverwriteChanges)
        Finally
            CloseConn()
        End Try
    End Sub

    ''' <summary>
    ''' Works the same way as FillByDateOutputs but keeps only headers whose InOrOut is in
    ''' WareTypeInputs.
    ''' </summary>
    Public Sub FillByDateInputs(ByVal ds As dsDoc, ByVal DateFrom As Date, ByVal DateTo As Date, ByVal WarehouseNumbers As String, ByVal acc As dsAccounts.AccListRow)
        Dim Cmd As New SqlCommand("", Connection)
        Cmd.CommandTimeout = Connection.ConnectionTimeout

        If OpenConn() Then
            Cmd.Transaction = LockTrans
        End If

        Try
            ds.EnforceConstraints = False
            ds.AccWarehouseDetails.Clear()
            ds.AccWarehouse.Clear()

            Cmd.CommandText = "SELECT * FROM AccWarehouse WITH(NOLOCK)" _
                            & " where [Date] >= Convert(datetime, '" _
                            & DateFrom.ToString("yyyy/MM/dd", Globalization.CultureInfo.InvariantCulture) _
                            & "', 111) AND [Date] <= Convert(datetime, '" _
                            & DateTo.ToString("yyyy/MM/dd", Globalization.CultureInfo.InvariantCulture) _
                            & "', 111) "

            If WarehouseNumbers.Trim.Length > 0 Then
                Cmd.CommandText &= " AND WarehouseID in (" & AddListParameters(Cmd, "wh", WarehouseNumbers) & ")"
            End If

            Cmd.CommandText &= " AND InOrOut in " & AccTypes.WareTypeInputs

            ds.AccWarehouse.Load(Cmd.ExecuteReader(), LoadOption.OverwriteChanges)
            Dim IDList As String = GetIDList(ds.AccWarehouse, "ID", False)

            Dim Filter As String = ""
            If acc IsNot Nothing Then
                Filter = "OrderTotalID=" & acc.TotalID & " AND "
                If acc.ControlID > 0 Then Filter &= "OrderControlID=" & acc.ControlID & " AND "
                If acc.DetailID1 > 0 Then Filter &= "OrderDetailID1=" & acc.DetailID1 & " AND "
                If acc.DetailID2 > 0 Then Filter &= "OrderDetailID2=" & acc.DetailID2 & " AND "
            End If

            Cmd.CommandText = "SELECT * FROM AccWarehouseDetails WITH(NOLOCK)" _
                            & " where " & Filter & "WarehouseID in " & IDList
            ds.AccWarehouseDetails.Load(Cmd.ExecuteReader(), LoadOption.OverwriteChanges)

            Cmd.CommandText = "SELECT * FROM ViwAccWarehouseDetails WITH(NOLOCK)" _
                              & " where " & Filter & "WarehouseID in " & IDList
            ds.ViwAccWarehouseDetails.Load(Cmd.ExecuteReader(), LoadOption.OverwriteChanges)
        Finally
            CloseConn()
        End Try
    End Sub

    Private Function AddListParameters(ByVal Cmd As SqlCommand, ByVal Prefix As String, ByVal Values As String) As String
        Dim Names As New List(Of String)
        For Each Item As String In Values.Split(","c)
            Dim Value As String = Item.Trim()
            If Value.Length = 0 Then Continue For
            If Value.Length >= 2 AndAlso Value.StartsWith("'") AndAlso Value.EndsWith("'") Then
                Value = Value.Substring(1, Value.Length - 2).Replace("''", "'")
            End If
            ' Using Names.Count keeps the indexes consecutive even when empty items are skipped.
            Dim Name As String = "@" & Prefix & Names.Count
            Dim Number As Long
            If Long.TryParse(Value, Number) Then
                Cmd.Parameters.AddWithValue(Name, Number)
            Else
                Cmd.Parameters.AddWithValue(Name, Value)
            End If
            Names.Add(Name)
        Next
        Return String.Join(",", Names)
    End Function

    ''' <summary>
    ''' Widens Minimum or Maximum when needed, so Val always lies inside the range before Value1 is
    ''' set. DoEvents lets the form repaint, and it also processes any other queued UI events while
    ''' the loop runs.
    ''' </summary>
    Private Sub SetProgressValue(ByRef ProgressBar1 As Telerik.WinControls.UI.RadProgressBar, ByVal Val As Integer)
        If ProgressBar1.Minimum > Val Then ProgressBar1.Minimum = Val
        If ProgressBar1.Maximum < Val Then ProgressBar1.Maximum = Val
        ProgressBar1.Value1 = Val
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Reprices outgoing detail rows in the date range and returns how many rows changed, or -1
    ''' when the range has no detail rows. UseAll selects every row. UseByNet and UseByTotal select
    ''' only rows whose NetPrice or TotalPrice is at most 1.
    ''' </summary>
    Public Function RecalculateOutNetPrice(ByRef Progress As Telerik.WinControls.UI.RadProgressBar, ByVal DateFrom As Date, ByVal DateTo As Date,
                                           ByVal accOrder As dsAccounts.AccListRow,
                                           ByVal WarehouseNumbers As String,
                                           ByVal UseAll As Boolean, ByVal UseByNet As Boolean, ByVal UseByTotal As Boolean) As Integer

        If Progress IsNot Nothing Then
            SetProgressValue(Progress, 0)
        End If

        Dim ds As New dsDoc

        FillByDateOutputs(ds, DateFrom, DateTo, WarehouseNumbers, accOrder)

        If Progress IsNot Nothing Then
            Progress.Value1 = Progress.Minimum
        End If

        If Progress IsNot Nothing Then
            ' The bar covers 1.2 times the header count. It starts at 0.2 times the count and then
            ' moves one step per header. With 50 headers, Maximum is 60, the start value is 10,
            ' and the last header brings it to 60.
            Progress.Maximum = ds.AccWarehouse.Count * 1.2
        End If

        If Progress IsNot Nothing Then
            SetProgressValue(Progress, ds.AccWarehouse.Count * 0.2)
        End If

        Select Case SharedData.AppConfig.Warehouse.MeanType
            Case AccConfigurationValues.WarehouseMeanTypes.Immediate

            Case AccConfigurationValues.WarehouseMeanTypes.Optional

            Case AccConfigurationValues.WarehouseMeanTypes.Weighted

            Case AccConfigurationValues.WarehouseMeanTypes.DeadLine


            Case Else
        End Select

        Dim CurrentOrder As dsAccounts.AccListRow
        Dim LastNetPrice As Decimal
        Dim LastTotalPrice As Decimal
        Dim LastNextPrice As Decimal
        Dim LastDate As DateTime

        Dim whRow As dsDoc.AccWarehouseDetailsRow

        Dim iCounter, cCounter As Integer
        ' The -1 result lets the caller tell "no data in range" apart from 0, which means nothing
        ' changed.
        If ds.AccWarehouseDetails.Count <= 0 Then
            FenletorLib.AzMsgBox.Show("در محدوده مشخص شده، حواله وجود ندارد", "عدم وجود اطلاعات")
            If Progress IsNot Nothing Then
                Progress.Visible = False
            End If
            Return -1
        Else
            If Progress IsNot Nothing Then
                Progress.Visible = True
            End If
        End If

        iCounter = 0
        cCounter = 0

        Dim DT As New FenletorLib.PersianDate
        ' The file name carries the Persian date and the time to the second, so two runs within
        ' the same second share one file. Both branches open the file for appending, and the
        ' header line is written only when the file is new.
        Dim LogFileName As String = Application.StartupPath & "\Log\RecalculateOutNetPriceLog-" & DT.Value(True, False, False, "-") & "-" & DT.GeorgianValue.ToString("H-mm-ss") & ".log"
        Dim sw As System.IO.TextWriter
        If My.Computer.FileSystem.FileExists(LogFileName) Then
            sw = New System.IO.StreamWriter(LogFileName, True)
        Else
            sw = New System.IO.StreamWriter(LogFileName, True)
            sw.WriteLine("Warehouse, Number, FormType, Code, Title, DocNumber, NetPrice, NewNetPrice")
        End If

        Try
        ' Sorting the default view by Date makes rows reach ComputeNetPrice in date order,
        ' carrying the Last* values forward from one row to the next.
        ds.AccWarehouse.DefaultView.Sort = "Date"
        For Each drv As DataRowView In ds.AccWarehouse.DefaultView
            For Each whRow In DirectCast(drv.Row, dsDoc.AccWarehouseRow).GetAccWarehouseDetailsRows
                ' Only shows the two dates when a detail's header date is earlier than the
                ' previous one; processing continues.
                If LastDate > whRow.AccWarehouseRow._Date Then FenletorLib.AzMsgBox.Show(LastDate.ToString & vbCrLf & whRow.AccWarehouseRow._Date.ToString)
                LastDate = whRow.AccWarehouseRow._Date
                If (UseAll) OrElse (UseByNet AndAlso whRow.NetPrice <= 1) OrElse (UseByTotal AndAlso whRow.TotalPrice <= 1) Then
                    CurrentOrder = SharedData.FindAccListRow(whRow.OrderTotalID, whRow.OrderControlID, whRow.OrderDetailID1, whRow.OrderDetailID2, True, False)
                    If CurrentOrder IsNot Nothing Then
                        ' After this call the code takes LastNextPrice as the row's new price.
                        ComputeNetPrice(CurrentOrder, whRow.AccWarehouseRow._Date, LastNetPrice, LastTotalPrice, LastNextPrice,
                                        SharedData.AppConfig.Warehouse.MeanType, whRow.WarehouseID, whRow.AccWarehouseRow.WarehouseID, Nothing)
                    Else
                        ' When the item cannot be found, the price is set to 0, so this row's
                        ' NetPrice becomes 0 if it was not already.
                        FenletorLib.AzMsgBox.Show("كالا یافت نشد. مشخصات فنی:" & whRow.OrderTotalID & "," & whRow.OrderControlID & "," & whRow.OrderDetailID1 & "," & whRow.OrderDetailID2)
                        LastNextPrice = 0
                    End If
                    ' Rounding to the configured number of decimals happens before the comparison,
                    ' so differences below that precision never cause a write. Decimal.Round
                    ' rounds a midpoint to the even digit: with 2 decimals, 12.345 becomes 12.34.
                    LastNextPrice = Decimal.Round(LastNextPrice, SharedData.AppConfig.Warehouse.Decimals)
                    ' Only rows whose price actually changes are logged, updated, counted and
                    ' saved.
                    If whRow.NetPrice <> LastNextPrice Then
                        sw.WriteLine(whRow.AccWarehouseRow.WarehouseID & "," & whRow.AccWarehouseRow.Number & "," & whRow.AccWarehouseRow.InOROut & "," &
                                     whRow.ViwAccWarehouseDetailsRow.OrderCode & "," & whRow.ViwAccWarehouseDetailsRow.OrderTitle & "," &
                                     whRow.ViwAccWarehouseDetailsRow.UsedDocNumber & "," & whRow.NetPrice & "," & LastNextPrice)
                        whRow.NetPrice = LastNextPrice
                        ' The total is recalculated from the new net price, for example 12.34 ×
                        ' Request 3 = 37.02.
                        whRow.TotalPrice = whRow.NetPrice * whRow.Request
                        cCounter = cCounter + 1
                        ' Save runs right after each changed row, before the next row is priced.
                        Save(ds, False, True, False)
                    End If
                End If
                iCounter = iCounter + 1


            Next
            ' Progress moves once per header, not once per detail row.
            If Progress IsNot Nothing Then
                SetProgressValue(Progress, Progress.Value1 + 1)
            End If
        Next
        Finally
            ' The log is closed even if an exception escapes the loop. In that case the progress
            ' bar is not hidden, because the hiding step comes after this block.
            sw.Close()
        End Try

        If Progress IsNot Nothing Then
            Progress.Visible = False
        End If

        Return cCounter

    End Function


End Class
