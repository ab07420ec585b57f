Imports AccWin.AccTools
Imports FenletorLib
Imports AccWinData
Imports AccWinData.dsAccountsTableAdapters
Imports AccWinData.dsDocTableAdapters
Imports System.Data.SqlClient
Imports Telerik.WinControls.UI
Imports System.IO
Imports AccWin.AccTools.SharedData

'keeps warehouse entities and handles warehouse operations (including persistence to storage)
Partial Public Class Warehouse
    Implements IDisposable


    'so that I can track when it must manage a transaction of its own for database operations

    Public Function RecalculateInNetPrice(ByRef Progress As RadProgressBar, ByVal DateFrom As Date, ByVal DateTo As Date, ByVal accOrder As dsAccounts.AccListRow, ByVal WarehouseNumbers As String,
                                          ByVal UseAll As Boolean, ByVal UseByNet As Boolean, ByVal UseByTotal As Boolean, ByVal Numbers As String) As Integer
        Dim row As Integer = 0
        'row defines how many lines are done
        Dim SavedCount As Integer = 0


        ' Progress is optional. Every use of it is guarded by a Nothing check, so the
        ' recalculation can run without a bar on screen. Here it is reset before the data is
        ' loaded.
        If Not Progress Is Nothing Then SetProgressValue(Progress, 0)
        Dim ds As New dsDoc
        ' The headers and details that the rest of the method walks come from this fill into ds,
        ' limited by the date range, warehouse numbers and accOrder arguments. All later changes
        ' are made to this in-memory copy and written back through Save.
        FillByDateInputs(ds, DateFrom, DateTo, WarehouseNumbers, accOrder)
        If Progress IsNot Nothing Then Progress.Value1 = Progress.Minimum
        ' Maximum is 1.2 times the header count, and the next line pre-fills 0.2 times the count.
        ' The main loop then adds one step per header. For example, 50 headers give Maximum 60, a
        ' start at 10 and an end at 60.
        If Progress IsNot Nothing Then Progress.Maximum = CInt(ds.AccWarehouse.Count * 1.2)
        If Progress IsNot Nothing Then SetProgressValue(Progress, CInt(ds.AccWarehouse.Count * 0.2))

        'Update Price in ds.AccWarehouseDetails
        Select Case AppConfig.Warehouse.MeanType
            Case AccConfigurationValues.WarehouseMeanTypes.CurrentNetPrice
            Case AccConfigurationValues.WarehouseMeanTypes.CurrentPrice
            Case AccConfigurationValues.WarehouseMeanTypes.MonthNetPrice
            Case AccConfigurationValues.WarehouseMeanTypes.MonthPrice
        End Select

        ' With no detail rows the user is told and the bar is hidden. The method then returns -1,
        ' which tells the caller apart from a run that changed 0 lines. This happens before the
        ' log file is opened.
        If ds.AccWarehouseDetails.Count <= 0 Then
            AzMsgBox.Show("در محدوده مشخص شده، رسید وجود ندارد", "عدم وجود اطلاعات")
            If Progress IsNot Nothing Then Progress.Visible = False
            Return -1
        Else
            If Progress IsNot Nothing Then Progress.Visible = True
        End If

        Dim dsTemp As New dsTempReport
        Dim daWareProductTree As New dsTempReportTableAdapters.AccWareProductTreeTableAdapter

        Dim Net As Decimal, Total As Decimal, Control As Decimal
        Dim PreviousDate As Date

        Dim drW As dsDoc.AccWarehouseDetailsRow
        Dim Row1 As dsDoc.AccWarehouseRow
        Dim sw As TextWriter
        Dim PDate As New PersianDate
        ' The log name is built from the Persian date with "-" separators and the start time as
        ' H-mm-ss, inside the Log folder under the startup path. This gives one file per second of
        ' start time.
        Dim logPath As String = Application.StartupPath & "\Log\RecalculateInNetPriceLog-" & PDate.Value(True, False, False, "-") & "-" & PDate.GeorgianValue.ToString("H-mm-ss") & ".log"
        ' Both branches open the file in append mode. The column header line is written only when
        ' the file is new, so a second run started in the same second appends without repeating
        ' it.
        If My.Computer.FileSystem.FileExists(logPath) Then
            sw = New StreamWriter(logPath, True)
        Else
            sw = New StreamWriter(logPath, True)
            sw.WriteLine("Warehouse, Number, FormType, Code, DocNumber, NetPrice, NewNetPrice")
        End If
        ' The Finally closes the log writer even when the loop throws partway through.
        Try


        Dim accDetail As dsAccounts.AccListRow
        daWareProductTree.Connection = MainConnection
        ' The whole product tree table is read once. Every selected detail line then scans it in
        ' memory instead of querying again.
        daWareProductTree.Fill(dsTemp.AccWareProductTree)
        ' Sorting the view by Date makes the loop visit headers oldest first, which the date check
        ' inside the loop relies on.
        ds.AccWarehouse.DefaultView.Sort = "Date"
        ' Numbers is pasted into an IN list of the view filter. For example, "12,15" becomes
        ' "Number in (12,15)". An empty string keeps every header, and Numbers must not be Nothing
        ' because .Length is read.
        If Numbers.Length > 0 Then
            ds.AccWarehouse.DefaultView.RowFilter = "Number in (" & Numbers & ")"
        End If
        For Each rowView As DataRowView In ds.AccWarehouse.DefaultView
            Row1 = CType(rowView.Row, dsDoc.AccWarehouseRow)
            For Each drW In Row1.GetAccWarehouseDetailsRows()
                ' This is a sanity check on the sort order: if a header date is earlier than the
                ' previous one, both dates are shown and processing goes on. PreviousDate starts
                ' at Date.MinValue, so the first line never triggers it.
                If PreviousDate > drW.AccWarehouseRow._Date Then
                    AzMsgBox.Show(PreviousDate.ToString & vbCrLf & drW.AccWarehouseRow._Date.ToString)
                End If
                PreviousDate = drW.AccWarehouseRow._Date
                ' A line is selected when UseAll is set, or when UseByNet is set and NetPrice is
                ' at most 1, or when UseByTotal is set and TotalPrice is at most 1. For example,
                ' NetPrice 0.5 with UseByNet is recalculated, while NetPrice 120 is skipped unless
                ' UseAll is set.
                If UseAll OrElse (UseByNet AndAlso drW.NetPrice <= 1) OrElse (UseByTotal AndAlso drW.TotalPrice <= 1) Then
                    ' Prices are rebuilt only when serial numbers are off. Otherwise the selected
                    ' lines are counted in row but left unchanged.
                    If Not AppConfig.Warehouse.UseSerialNumbers Then
                        ' wt remembers the tree row already matched for this detail line. A tree
                        ' row is skipped if any of its four Main IDs equals wt's, so the other
                        ' rows of a matched group do not trigger the computation again.
                        Dim wt As dsTempReport.AccWareProductTreeRow = Nothing
                        For Each TempRepRow As dsTempReport.AccWareProductTreeRow In dsTemp.AccWareProductTree
                            ' Deleted or detached rows are passed over because reading their
                            ' column values would throw.
                            If TempRepRow.RowState = DataRowState.Deleted OrElse TempRepRow.RowState = DataRowState.Detached Then
                            ElseIf (wt Is Nothing OrElse (TempRepRow.MainTotalID <> wt.MainTotalID AndAlso TempRepRow.MainControlID <> wt.MainControlID AndAlso TempRepRow.MainDetailID1 <> wt.MainDetailID1 AndAlso TempRepRow.MainDetailID2 <> wt.MainDetailID2)) Then
                                ' A tree row with WarehouseNo 0 applies to every warehouse. Any
                                ' other value must equal the header's WarehouseID.
                                If TempRepRow.WarehouseNo = 0 OrElse TempRepRow.WarehouseNo = Row1.WarehouseID Then
                                    ' The tree row matches this detail line when its four Main IDs
                                    ' equal the line's four Order IDs.
                                    If (TempRepRow.MainTotalID = drW.OrderTotalID AndAlso
                                    TempRepRow.MainControlID = drW.OrderControlID AndAlso
                                    TempRepRow.MainDetailID1 = drW.OrderDetailID1 AndAlso
                                    TempRepRow.MainDetailID2 = drW.OrderDetailID2) Then
                                        wt = TempRepRow
                                        Dim total1 As Decimal = 0
                                        ' This picks every tree row in the same Main group, that
                                        ' is, each component of the matched product. Each
                                        ' component adds its price times its quantity to total1.
                                        For Each rows As dsTempReport.AccWareProductTreeRow In dsTemp.AccWareProductTree.Select("MainTotalID=" & TempRepRow.MainTotalID & " And MainControlID=" & TempRepRow.MainControlID & " And MainDetailID1=" & TempRepRow.MainDetailID1 & " And MainDetailID2=" & TempRepRow.MainDetailID2)
                                            ' A component whose account cannot be found is skipped
                                            ' and adds nothing to total1.
                                            accDetail = FindAccListRow(rows.TotalID, rows.ControlID, rows.DetailID1, rows.DetailID2, True, False)
                                            If accDetail Is Nothing Then Continue For

                                            Dim value, value2 As Decimal
                                            value = 0
                                            value2 = 0
                                            ' The component quantity depends on the unit type.
                                            ' UnitType.One multiplies Request by Value, Parcent
                                            ' divides that by 100, and any other type divides by
                                            ' 1000, rounding to Warehouse.Decimals. For example,
                                            ' Request 10 and Value 25 give 250, 2.5 or 0.25.
                                            If rows.Type = AccConfigurationValues.UnitType.One Then
                                                value = drW.Request * rows.Value
                                            ElseIf rows.Type = AccConfigurationValues.UnitType.Parcent Then
                                                value = Math.Round((drW.Request * rows.Value) / 100, AppConfig.Warehouse.Decimals)
                                            Else
                                                value = Math.Round((drW.Request * rows.Value) / 1000, AppConfig.Warehouse.Decimals)
                                            End If
                                            ' value2 is worked out the same way from Value2 only
                                            ' when two units are enabled and Value2 is positive.
                                            ' Because And is used rather than AndAlso, both sides
                                            ' are always evaluated.
                                            If AppConfig.Warehouse.Use2Unit And drW.Value2 > 0 Then
                                                If rows.Type = AccConfigurationValues.UnitType.One Then
                                                    value2 = drW.Value2 * rows.Value
                                                ElseIf rows.Type = AccConfigurationValues.UnitType.Parcent Then
                                                    value2 = Math.Round((drW.Value2 * rows.Value) / 100, AppConfig.Warehouse.Decimals)
                                                Else
                                                    value2 = Math.Round((drW.Value2 * rows.Value) / 1000, AppConfig.Warehouse.Decimals)
                                                End If
                                            End If

                                            ' The component's price on the header date, for the
                                            ' configured mean type, is read back from Control
                                            ' after this call. Net and Total are also passed in,
                                            ' but only Control is used here.
                                            ComputeNetPrice(accDetail, Row1._Date, Net, Total, Control, AppConfig.Warehouse.MeanType, Row1.ID, Row1.WarehouseID, Nothing)
                                            Dim RoundedMean As Decimal = Math.Round(Control, AppConfig.Warehouse.Decimals)

                                            ' total1 adds up the rounded component price times the
                                            ' component quantity. For example, prices 4.00 and
                                            ' 2.50 with quantities 250 and 100 give 1000 + 250 =
                                            ' 1250.
                                            total1 += RoundedMean * value
                                        Next

                                        ' Only a positive total replaces the price. If no
                                        ' component contributed, the line keeps its current price.
                                        If total1 > 0 Then
                                            ' The new unit price is the component total per
                                            ' requested unit, rounded to Company.Decimals. For
                                            ' example, 1250 / 10 = 125.
                                            Dim Fi As Decimal = Math.Round(total1 / drW.Request, AppConfig.Company.Decimals)

                                            ' Only a changed price is written. TotalPrice is
                                            ' rebuilt as NetPrice times Request, and Save runs for
                                            ' every change instead of once at the end, so
                                            ' SavedCount equals the number of lines whose price
                                            ' changed.
                                            If drW.NetPrice <> Fi Then
                                                drW.NetPrice = Fi
                                                drW.TotalPrice = drW.NetPrice * drW.Request
                                                SavedCount = SavedCount + 1
                                                Save(ds, False, True, False)
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        Next
                    End If
                End If
                ' row counts every detail line visited, whether or not it was selected.
                row = row + 1
            Next

            ' The bar moves one step per header, after all of that header's details are done.
            If Progress IsNot Nothing Then SetProgressValue(Progress, Progress.Value1 + 1)

        Next

        Finally
            sw.Close()
        End Try
        If Progress IsNot Nothing Then Progress.Visible = False
        ' The return value is the number of lines whose price changed. The no-data case has
        ' already returned -1.
        Return SavedCount
    End Function

    ''' <summary>
    ''' The method loads the warehouse document with this ID and its details, deliveries, detail
    ''' view rows, and the related document headers and items into ds. When Lock is set and the
    ''' class runs its own transaction, it also holds a row lock on the header.
    ''' </summary>
    Public Sub FillByID(ByVal ID As Int64, ByVal ds As dsDoc, ByVal Lock As Boolean)
        Dim cmd As New SqlCommand("", Connection)
        cmd.CommandTimeout = Connection.ConnectionTimeout
        ' In own-transaction lock mode, any earlier LockTrans is rolled back and disposed, the
        ' connection is reopened and a new ReadCommitted transaction is started. Otherwise
        ' OpenConn is used and cmd joins whatever LockTrans currently is.
        If TransIsMyOwn AndAlso Lock Then
            If LockTrans IsNot Nothing Then LockTrans.Rollback()
            If LockTrans IsNot Nothing Then LockTrans.Dispose()
            LockTrans = Nothing

            ' Closing first means Open is never called on a connection that is already open, and
            ' any earlier state on it is dropped.
            If myConnection.State = ConnectionState.Open Then
                myConnection.Close()
            End If
            myConnection.Open()
            LockTrans = myConnection.BeginTransaction(IsolationLevel.ReadCommitted)
            cmd.Transaction = LockTrans
        ElseIf OpenConn() Then
            cmd.Transaction = LockTrans
        End If
        Try

            ' Constraints are off while the tables load in separate queries, so rows are not
            ' checked against relations until all are present. Constraints are left off at the end
            ' for the caller.
            ds.EnforceConstraints = False
            ' Tables are cleared only in own-transaction mode. Otherwise loaded rows merge into
            ' what ds already holds, and rows with the same key are overwritten.
            If TransIsMyOwn Then
                ds.AccWarehouse.Clear()
                ds.AccWarehouseDetails.Clear()
                ds.AccWarehouseDelivery.Clear()
                ds.ViwAccWarehouseDetails.Clear()
                ds.AccDocItem.Clear()
                ds.AccDocHeader.Clear()
            End If
            If ID > 0 Then
                ' Each query here also returns a row with ID 0 if one exists. FillZeroIDs is run
                ' afterwards on the same command.
                cmd.CommandText = "SELECT * FROM AccWarehouse WITH(NOLOCK) WHERE ID=0 or ID=" & ID
                ds.AccWarehouse.Load(cmd.ExecuteReader, LoadOption.OverwriteChanges)

                cmd.CommandText = "SELECT * FROM AccWarehouseDetails WITH(NOLOCK) WHERE ID=0 OR WarehouseID = " & ID
                ds.AccWarehouseDetails.Load(cmd.ExecuteReader, LoadOption.OverwriteChanges)

                ' Only deliveries with FLAGS=0 are loaded, and only those belonging to this
                ' document's details.
                cmd.CommandText = "SELECT * FROM AccWarehouseDelivery WITH(NOLOCK) WHERE FLAGS=0 and (ID=0 OR WareDetailsID in (SELECT ID FROM AccWarehouseDetails WITH(NOLOCK) WHERE ID=0 OR WarehouseID = " & ID & "))"
                ds.AccWarehouseDelivery.Load(cmd.ExecuteReader, LoadOption.OverwriteChanges)

                cmd.CommandText = "SELECT * FROM ViwAccWarehouseDetails WITH(NOLOCK) WHERE ID=0 OR WarehouseID = " & ID
                ds.ViwAccWarehouseDetails.Load(cmd.ExecuteReader, LoadOption.OverwriteChanges)

                ' Headers are included when a document item points back to one of these detail
                ' rows through RelationTable, or when a detail names them in DocHeaderID.
                ' GetIDList reads the loaded details, so this query must come after the details
                ' load.
                cmd.CommandText = "SELECT * FROM AccDocHeader WITH(NOLOCK) WHERE ID IN " &
                    "(SELECT HeaderID FROM AccDocItem WITH(NOLOCK) WHERE RelationTable=" & Document.RelatedObjectType.Warehouse &
                    " AND RelationTableID in " & Common.GetIDList(ds.AccWarehouseDetails, "ID", False) & ")" &
                    " or ID in (SELECT DocHeaderID FROM AccWarehouseDetails where ID in " & Common.GetIDList(ds.AccWarehouseDetails, "ID", False) & ")"
                ds.AccDocHeader.Load(cmd.ExecuteReader, LoadOption.OverwriteChanges)

                ' Items are loaded for every header just loaded, plus any item pointing at these
                ' details, so AccDocHeader must be filled first.
                cmd.CommandText = "SELECT * FROM AccDocItem WITH(NOLOCK) WHERE HeaderID in " & Common.GetIDList(ds.AccDocHeader, "ID", False) &
                    " OR (RelationTable=" & Document.RelatedObjectType.Warehouse & " AND RelationTableID in " & Common.GetIDList(ds.AccWarehouseDetails, "ID", False) & ")"
                ds.AccDocItem.Load(cmd.ExecuteReader, LoadOption.OverwriteChanges)

                ' The adapter joins LockTrans so that the Update below runs inside the same
                ' transaction.
                Common.SetDataAdapterTransaction(daWarehouse, LockTrans)
                Try
                    SetConnection(daWarehouse, myConnection)
                    ' The lock is made by writing the first header row inside LockTrans, so its
                    ' exclusive row lock lasts until the transaction ends. The Description gains
                    ' or loses a trailing space so the text does not grow over repeated locks. For
                    ' example, "Receipt" becomes "Receipt " and then "Receipt" again.
                    If Lock AndAlso TransIsMyOwn AndAlso ds.AccWarehouse.DefaultView.Count > 0 Then
                        Try
                            If ds.AccWarehouse(0).Description.EndsWith(" ") Then
                                ds.AccWarehouse(0).Description = ds.AccWarehouse(0).Description.Trim
                            Else
                                ds.AccWarehouse(0).Description += " "
                            End If
                            daWarehouse.Update(ds.AccWarehouse)
                        Finally
                            ' This SetConnection call is in a Finally, so it runs even when Update
                            ' throws.
                            SetConnection(daWarehouse)
                        End Try
                    End If
                Finally
                End Try
            End If
            ' FillZeroIDs runs even when ID is zero or negative and nothing else was loaded.
            FillZeroIDs(ds, cmd)
            ds.EnforceConstraints = False
        Finally
            ' Under Lock the connection stays open so the transaction and its row lock survive.
            ' Otherwise it is closed here.
            If Not Lock Then CloseConn()
        End Try
    End Sub

    ''' <summary>
    ''' This is the same flow as FillByID, but it starts from one detail row. It loads only the
    ''' header that owns that detail, only that detail, and its own deliveries, view row and related
    ''' documents.
    ''' </summary>
    Public Sub FillByDetailID(ByVal ID As Int64, ByVal ds As dsDoc, ByVal Lock As Boolean)
        Dim cmd As New SqlCommand("", Connection)
        cmd.CommandTimeout = Connection.ConnectionTimeout
        If TransIsMyOwn AndAlso Lock Then
            If LockTrans IsNot Nothing Then LockTrans.Rollback()
            If LockTrans IsNot Nothing Then LockTrans.Dispose()
            LockTrans = Nothing

            If myConnection.State = ConnectionState.Open Then
                myConnection.Close()
            End If
            myConnection.Open()
            LockTrans = myConnection.BeginTransaction(IsolationLevel.ReadCommitted)
            cmd.Transaction = LockTrans
        ElseIf OpenConn() Then
            cmd.Transaction = LockTrans
        End If
        Try
            ds.EnforceConstraints = False
            If TransIsMyOwn Then
                ds.AccWarehouse.Clear()
                ds.AccWarehouseDetails.Clear()
                ds.AccWarehouseDelivery.Clear()
                ds.ViwAccWarehouseDetails.Clear()
                ds.AccDocItem.Clear()
                ds.AccDocHeader.Clear()
            End If
            If ID > 0 Then
                ' The header is found through the detail row's WarehouseID, so an unknown detail
                ' ID loads only an ID-0 row if one exists.
                cmd.CommandText = "SELECT * FROM AccWarehouse WITH(NOLOCK) WHERE ID=0 or ID in (SELECT WarehouseID FROM AccWarehouseDetails WITH(NOLOCK) WHERE ID = " & ID & ")"
                ds.AccWarehouse.Load(cmd.ExecuteReader, LoadOption.OverwriteChanges)

                cmd.CommandText = "SELECT * FROM AccWarehouseDetails WITH(NOLOCK) WHERE ID = " & ID
                ds.AccWarehouseDetails.Load(cmd.ExecuteReader, LoadOption.OverwriteChanges)

                cmd.CommandText = "SELECT * FROM AccWarehouseDelivery WITH(NOLOCK) WHERE FLAGS=0 AND WareDetailsID = " & ID
                ds.AccWarehouseDelivery.Load(cmd.ExecuteReader, LoadOption.OverwriteChanges)

                cmd.CommandText = "SELECT * FROM ViwAccWarehouseDetails WITH(NOLOCK) WHERE ID = " & ID
                ds.ViwAccWarehouseDetails.Load(cmd.ExecuteReader, LoadOption.OverwriteChanges)

                ' Headers are found through items that point directly at this detail ID, or
                ' through the detail's DocHeaderID. This query must run after the detail row is
                ' loaded.
                cmd.CommandText = "SELECT * FROM AccDocHeader WITH(NOLOCK) WHERE ID IN " &
                    "(SELECT HeaderID FROM AccDocItem WITH(NOLOCK) WHERE RelationTable=" & Document.RelatedObjectType.Warehouse &
                    " AND RelationTableID = " & ID & ")" &
                    " or ID in (SELECT DocHeaderID FROM AccWarehouseDetails where ID in " & Common.GetIDList(ds.AccWarehouseDetails, "ID", False) & ")"
                ds.AccDocHeader.Load(cmd.ExecuteReader, LoadOption.OverwriteChanges)

                ' Items are loaded for each header found, plus items pointing at this detail.
                cmd.CommandText = "SELECT * FROM AccDocItem WITH(NOLOCK) WHERE HeaderID in " & Common.GetIDList(ds.AccDocHeader, "ID", False) &
                    " OR (RelationTable=" & Document.RelatedObjectType.Warehouse & " AND RelationTableID = " & ID & ")"
                ds.AccDocItem.Load(cmd.ExecuteReader, LoadOption.OverwriteChanges)

                Common.SetDataAdapterTransaction(daWarehouse, LockTrans)
                Try
                    SetConnection(daWarehouse, myConnection)
                    If Lock AndAlso TransIsMyOwn AndAlso ds.AccWarehouse.DefaultView.Count > 0 Then
                        Try
                            If ds.AccWarehouse(0).Description.EndsWith(" ") Then
                                ds.AccWarehouse(0).Description = ds.AccWarehouse(0).Description.Trim
                            Else
                                ds.AccWarehouse(0).Description += " "
                            End If
                            daWarehouse.Update(ds.AccWarehouse)
                        Finally
                            SetConnection(daWarehouse)
                        End Try
                    End If
                Finally
                End Try
            End If
            ' As in FillByID, zero-ID rows are filled whether or not ID was positive.
            FillZeroIDs(ds, cmd)
            ds.EnforceConstraints = False
        Finally
            ' Without Lock the connection is closed. With Lock it stays open for the transaction.
            If Not Lock Then CloseConn()
        End Try
    End Sub

    ''' <summary>
    ''' Filter is a SQL condition on AccWarehouse appended after "ID=0 or". Details and view rows
    ''' use the same condition in a subquery. The document tables get only their ID-0 rows, and
    ''' deliveries are neither cleared nor loaded.
    ''' </summary>
    Public Sub FillByFilter(ByVal ds As dsDoc, ByVal Filter As String, ByVal Lock As Boolean)
        Dim cmd As New SqlCommand("", Connection)
        cmd.CommandTimeout = Connection.ConnectionTimeout
        If TransIsMyOwn AndAlso Lock Then
            If LockTrans IsNot Nothing Then LockTrans.Rollback()
            If LockTrans IsNot Nothing Then LockTrans.Dispose()
            LockTrans = Nothing

            If myConnection.State = ConnectionState.Open Then
                myConnection.Close()
            End If
            myConnection.Open()
            LockTrans = myConnection.BeginTransaction(IsolationLevel.ReadCommitted)
            cmd.Transaction = LockTrans
        ElseIf OpenConn() Then
            cmd.Transaction = LockTrans
        End If
        Try
            ds.EnforceConstraints = False
            If TransIsMyOwn Then
                ds.AccWarehouse.Clear()
                ds.AccWarehouseDetails.Clear()
                ds.ViwAccWarehouseDetails.Clear()
                ds.AccDocItem.Clear()
                ds.AccDocHeader.Clear()
            End If
            ' An empty Filter loads nothing from the tables, but FillZeroIDs still runs.
            If Filter.Length > 0 Then
                cmd.CommandText = "SELECT * FROM AccWarehouse WITH(NOLOCK) WHERE ID=0 or " & Filter
                ds.AccWarehouse.Load(cmd.ExecuteReader, LoadOption.OverwriteChanges)

                cmd.CommandText = "SELECT * FROM AccWarehouseDetails WITH(NOLOCK) WHERE ID=0 OR WarehouseID in (SELECT ID FROM AccWarehouse WITH(NOLOCK) WHERE ID=0 or " & Filter & ")"
                ds.AccWarehouseDetails.Load(cmd.ExecuteReader, LoadOption.OverwriteChanges)

                cmd.CommandText = "SELECT * FROM ViwAccWarehouseDetails WITH(NOLOCK) WHERE ID=0 OR WarehouseID in (SELECT ID FROM AccWarehouse WITH(NOLOCK) WHERE ID=0 or " & Filter & ")"
                ds.ViwAccWarehouseDetails.Load(cmd.ExecuteReader, LoadOption.OverwriteChanges)

                cmd.CommandText = "SELECT * FROM AccDocHeader WITH(NOLOCK) WHERE ID=0"
                ds.AccDocHeader.Load(cmd.ExecuteReader, LoadOption.OverwriteChanges)

                cmd.CommandText = "SELECT * FROM AccDocItem WITH(NOLOCK) WHERE ID=0"
                ds.AccDocItem.Load(cmd.ExecuteReader, LoadOption.OverwriteChanges)

                Common.SetDataAdapterTransaction(daWarehouse, LockTrans)
                Try
                    SetConnection(daWarehouse, myConnection)
                    ' This uses the same trailing-space toggle on the first loaded header to take
                    ' the row lock.
                    If Lock AndAlso TransIsMyOwn AndAlso ds.AccWarehouse.DefaultView.Count > 0 Then
                        Try
                            If ds.AccWarehouse(0).Description.EndsWith(" ") Then
                                ds.AccWarehouse(0).Description = ds.AccWarehouse(0).Description.Trim
                            Else
                                ds.AccWarehouse(0).Description += " "
                            End If
                            daWarehouse.Update(ds.AccWarehouse)
                        Finally
                            SetConnection(daWarehouse)
                        End Try
                    End If
                Finally

                End Try
            End If
            FillZeroIDs(ds, cmd)
            ds.EnforceConstraints = False
        Finally
            If Not Lock Then CloseConn()
        End Try
    End Sub


    ''' <summary>
    ''' The method loads the count rows of one warehouse, and the matching view rows with a fixed
    ''' column list, into ds.
    ''' </summary>
    Public Sub FillWareCount(ByVal ds As dsReports2, ByVal WarehouseID As Int64, ByVal Lock As Boolean)
        Dim cmd As New SqlCommand("", Connection)
        cmd.CommandTimeout = Connection.ConnectionTimeout
        ' Lock mode restarts the transaction in the same way as the document fill methods.
        If TransIsMyOwn AndAlso Lock Then
            If LockTrans IsNot Nothing Then LockTrans.Rollback()
            If LockTrans IsNot Nothing Then LockTrans.Dispose()
            LockTrans = Nothing

            If myConnection.State = ConnectionState.Open Then
                myConnection.Close()
            End If
            myConnection.Open()
            LockTrans = myConnection.BeginTransaction(IsolationLevel.ReadCommitted)
            cmd.Transaction = LockTrans
        ElseIf OpenConn() Then
            cmd.Transaction = LockTrans
        End If
        Try
            ds.EnforceConstraints = False
            If TransIsMyOwn Then
                ds.WareCount.Clear()
                ds.ViwWareCount.Clear()
            End If
            cmd.CommandText = "SELECT * FROM WareCount WITH(NOLOCK) WHERE ID=0 or WarehouseID=" & WarehouseID
            ds.WareCount.Load(cmd.ExecuteReader, LoadOption.OverwriteChanges)
            cmd.CommandText = "SELECT ID, TotalID, ControlID, DetailID1, DetailID2, Unit, Count1, Count2, Count3, WarehouseID, ExistCount, Title, Date, UpdateDate, Updater, DatePer, Description, Code, UnitName FROM ViwWareCount WITH(NOLOCK) WHERE ID=0 OR WarehouseID=" & WarehouseID
            ds.ViwWareCount.Load(cmd.ExecuteReader, LoadOption.OverwriteChanges)
            ' Here the lock is an update in SQL on the first count row. Unlike the toggle in the
            ' fill methods, each lock appends one more space to Description.
            If Lock AndAlso TransIsMyOwn AndAlso ds.WareCount.DefaultView.Count > 0 Then
                cmd.CommandText = "Update WareCount SET Description=Description+' ' WHERE ID= " & ds.WareCount(0).ID
                cmd.ExecuteNonQuery()
            End If
            ds.EnforceConstraints = False
        Finally
            ' With Lock the connection and transaction stay open for later writes.
            If Not Lock Then CloseConn()
        End Try
    End Sub

    ''' <summary>
    ''' This overload never locks. It always clears WareCount, leaves ViwWareCount untouched, and
    ''' closes the connection when done.
    ''' </summary>
    Public Sub FillWareCount(ByVal ds As dsReports2, ByVal WarehouseID As Int64)
        Dim cmd As New SqlCommand("", Connection)
        cmd.CommandTimeout = Connection.ConnectionTimeout
        If OpenConn() Then
            cmd.Transaction = LockTrans
        End If
        Try
            ds.EnforceConstraints = False
            ds.WareCount.Clear()
            cmd.CommandText = "SELECT * FROM WareCount WITH(NOLOCK) WHERE ID=0 or WarehouseID=" & WarehouseID
            ds.WareCount.Load(cmd.ExecuteReader, LoadOption.OverwriteChanges)
        Finally
            CloseConn()
        End Try
    End Sub

    ''' <summary>
    ''' DocItemIDs must be a bracketed list, because it follows "in" directly, for example "(5,7)".
    ''' The function returns True when any warehouse header references one of those document items.
    ''' </summary>
    Public Function IsDocItemForAccWarehouse(ByVal DocItemIDs As String) As Boolean
        Dim cmd As New SqlCommand("", Connection)
        cmd.CommandTimeout = Connection.ConnectionTimeout
        If OpenConn() Then
            cmd.Transaction = LockTrans
        End If
        Try
            cmd.CommandText = "SELECT Count(*) FROM AccWarehouse WITH(NOLOCK) WHERE DocItemID in " & DocItemIDs
            Dim res As Object = cmd.ExecuteScalar
            ' A missing or DBNull result counts as no match and returns False.
            If res Is Nothing OrElse res Is DBNull.Value Then Return False
            Return CInt(res) > 0
        Finally
            ' The connection is closed in the Finally whatever the query returned.
            CloseConn()
        End Try
    End Function


End Class
