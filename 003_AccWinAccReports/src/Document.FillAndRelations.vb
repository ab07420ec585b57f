' Loads accounting-document data into a typed dsDoc dataset, looks up document headers by number,
' deletes documents that have no items, and rewrites the relation IDs on document items before
' saving them. Fill, FillEmpty, AddDocHeader and DeleteZeroDocs share the instance connection
' myConnection and the transaction LockTrans, and each one pairs an OpenConn call with a CloseConn
' call in a Finally block. DeleteEmptyDocs is Shared and uses a connection of its own.
' UpdateRelationTableIDs works only on rows already in the dataset and ends by pushing AccDocItem
' changes through SharedData.daDocItem.
Imports AccWin.AccTools
Imports AccWin.FenletorTools
Imports FenletorLib
Imports AccWinData

Partial Public Class Document
    Implements IDisposable

    ''' <summary>
    ''' Clears ds and reloads it table by table from the server, reading most tables whole. Some
    ''' queries are filtered by ID lists taken from tables loaded earlier, so the load order
    ''' matters. With UseWarehouse set it also loads the warehouse tables for the loaded document
    ''' items. Exceptions are not caught here: they propagate to the caller after the connection is
    ''' closed.
    ''' </summary>
    Public Sub Fill(ds As dsDoc, Lock As Boolean, UseWarehouse As Boolean)
        SecLog.SaveLog("Document Fill Lock=" & Lock, 0, 0)
        Using cmd As New SqlClient.SqlCommand("", myConnection)
            ' The command timeout is copied from the connection's own ConnectionTimeout, so every
            ' query in this method gets the same limit.
            cmd.CommandTimeout = cmd.Connection.ConnectionTimeout
            ' When OpenConn returns True, the reads join the shared LockTrans transaction.
            ' Otherwise they run without one.
            If OpenConn() Then cmd.Transaction = LockTrans
            Try
                ' Clear runs first so that rows from an earlier fill do not mix with the new ones;
                ' each Load after it uses OverwriteChanges.
                ds.Clear()
                cmd.CommandText = "SELECT * FROM AccDocHeader WITH(NOLOCK)"
                ds.AccDocHeader.Load(cmd.ExecuteReader, LoadOption.OverwriteChanges)
                cmd.CommandText = "SELECT * FROM AccDocItem WITH(NOLOCK)"
                ds.AccDocItem.Load(cmd.ExecuteReader, LoadOption.OverwriteChanges)
                cmd.CommandText = "SELECT * FROM AccDocAttach WITH(NOLOCK)"
                ds.AccDocAttach.Load(cmd.ExecuteReader, LoadOption.OverwriteChanges)
                cmd.CommandText = "SELECT * FROM AccSellFactor WITH(NOLOCK)"
                ds.AccSellFactor.Load(cmd.ExecuteReader, LoadOption.OverwriteChanges)
                ' The ID list is built from the AccSellFactor rows just loaded, so this line must
                ' stay after that load. Its text goes straight after IN, so it has to form a valid
                ' SQL list.
                Dim IDList As String = Common.GetIDList(ds.AccSellFactor, "ID", False)
                cmd.CommandText = "SELECT * FROM AccSellFactorTrucks WITH(NOLOCK) where SellFactorID in " & IDList
                ds.AccSellFactorTrucks.Load(cmd.ExecuteReader, LoadOption.OverwriteChanges)
                cmd.CommandText = "SELECT * FROM AccSellFactorTrucksView WITH(NOLOCK) where SellFactorID in " & IDList
                ds.AccSellFactorTrucksView.Load(cmd.ExecuteReader, LoadOption.OverwriteChanges)
                cmd.CommandText = "SELECT * FROM AccChequeIn WITH(NOLOCK)"
                ds.AccChequeIn.Load(cmd.ExecuteReader, LoadOption.OverwriteChanges)
                cmd.CommandText = "SELECT * FROM AccChequeInCredit WITH(NOLOCK)"
                ds.AccChequeInCredit.Load(cmd.ExecuteReader, LoadOption.OverwriteChanges)
                cmd.CommandText = "SELECT * FROM AccChequeInOwner WITH(NOLOCK)"
                ds.AccChequeInOwner.Load(cmd.ExecuteReader, LoadOption.OverwriteChanges)
                cmd.CommandText = "SELECT * FROM AccChequeInfo WITH(NOLOCK)"
                ds.AccChequeInfo.Load(cmd.ExecuteReader, LoadOption.OverwriteChanges)
                ' SetChequeInfoTitle works on the AccChequeInfo rows, so it has to run after that
                ' table is loaded.
                ChequeOut.SetChequeInfoTitle(ds.AccChequeInfo)
                cmd.CommandText = "SELECT * FROM AccChequeOut WITH(NOLOCK)"
                ds.AccChequeOut.Load(cmd.ExecuteReader, LoadOption.OverwriteChanges)
                IDList = Common.GetIDList(ds.AccChequeOut, "ID", False)
                cmd.CommandText = "SELECT * FROM AccChequeOutItemInfo WITH(NOLOCK)"
                ds.AccChequeOutItemInfo.Load(cmd.ExecuteReader, LoadOption.OverwriteChanges)
                cmd.CommandText = "SELECT * FROM AccChequeOutDebit WITH(NOLOCK)"
                ds.AccChequeOutDebit.Load(cmd.ExecuteReader, LoadOption.OverwriteChanges)
                cmd.CommandText = "SELECT * FROM AccSelAndBuyForm1 WITH(NOLOCK)"
                ds.AccSelAndBuyForm1.Load(cmd.ExecuteReader, LoadOption.OverwriteChanges)
                cmd.CommandText = "SELECT * FROM AccChequeFree WITH(NOLOCK)"
                ds.AccChequeFree.Load(cmd.ExecuteReader, LoadOption.OverwriteChanges)

                If UseWarehouse Then
                    ' Warehouse rows are limited by the IDs of the loaded document items, so
                    ' AccDocItem has to be filled before this block.
                    Dim IDList2 As String = Common.GetIDList(ds.AccDocItem, "ID", False)
                    ' Selects the warehouse with ID 0, plus every warehouse referenced by an
                    ' AccWarehouseDetails row whose DocItemID is among the loaded items. The ID=0
                    ' terms keep the zero-ID rows in the result even when nothing else matches.
                    cmd.CommandText = "SELECT * FROM AccWarehouse WITH(NOLOCK) WHERE ID=0 OR ID IN (SELECT WarehouseID FROM AccWarehouseDetails WITH(NOLOCK) " &
                                        "WHERE ID=0 or DocItemID IN " & IDList2 & ")"
                    ds.AccWarehouse.Load(cmd.ExecuteReader, LoadOption.OverwriteChanges)
                    ' IDList is rebuilt from the warehouses just loaded. Both queries that follow
                    ' read only details belonging to those warehouses, again keeping the zero-ID
                    ' row.
                    IDList = Common.GetIDList(ds.AccWarehouse, "ID", False)
                    cmd.CommandText = "SELECT * FROM AccWarehouseDetails WITH(NOLOCK) WHERE ID=0 OR WarehouseID IN " & IDList
                    ds.AccWarehouseDetails.Load(cmd.ExecuteReader, LoadOption.OverwriteChanges)
                    cmd.CommandText = "SELECT * FROM ViwAccWarehouseDetails WITH(NOLOCK) WHERE ID=0 OR WarehouseID IN " & IDList
                    ds.ViwAccWarehouseDetails.Load(cmd.ExecuteReader, LoadOption.OverwriteChanges)
                End If
                SecLog.SaveLog("Document Fill END AccDocHeaderCount=" & ds.AccDocHeader.Count, 0, 0)
            Finally
                ' Runs on success and on failure, so the connection is released even when a Load
                ' throws.
                CloseConn()
            End Try
        End Using
    End Sub
    ''' <summary>
    ''' Uses the same connection and transaction pattern as Fill, but hands the command to
    ''' SharedData.FillZeroIDs instead of issuing its own queries.
    ''' </summary>
    Public Sub FillEmpty(ds As dsDoc)
        Using cmd As New SqlClient.SqlCommand("", myConnection)
            cmd.CommandTimeout = cmd.Connection.ConnectionTimeout
            If OpenConn() Then cmd.Transaction = LockTrans
            Try
                SharedData.FillZeroIDs(ds, cmd)
            Finally
                CloseConn()
            End Try
        End Using
    End Sub
    ''' <summary>
    ''' Returns the ID of the AccDocHeader row whose Number equals DocNum. It checks rows already in
    ''' ds first, then queries the server, and returns 0 when no such header exists. A header found
    ''' on the server is added to ds.
    ''' </summary>
    Public Function AddDocHeader(ByVal DocNum As Long, ByVal ds As dsDoc) As Long
        SecLog.SaveLog("Document AddDocHeader DocNum=" & DocNum, 0, 0)
        Using cmd As New SqlClient.SqlCommand("", myConnection)
            cmd.CommandTimeout = cmd.Connection.ConnectionTimeout
            ' With no dataset supplied, a fresh dsDoc is used locally, so a header loaded from the
            ' server is not kept for the caller.
            If ds Is Nothing Then ds = New dsDoc
            ' A row already cached in ds is answered without opening the connection. For example,
            ' if ds already holds a header with Number 1205, its ID is returned at once.
            Dim AccRows() As dsDoc.AccDocHeaderRow = ds.AccDocHeader.Select("Number=" & DocNum)
            If AccRows.Length > 0 Then
                Return AccRows(0).ID
            End If
            ' The connection is opened only after the cache miss, so the early Return above never
            ' needs a CloseConn.
            If OpenConn() Then cmd.Transaction = LockTrans
            Try
                cmd.CommandText = "SELECT * FROM AccDocHeader WITH(NOLOCK) WHERE Number=" & DocNum
                ' The row count before the load is how a hit is detected. If ds held 5 headers and
                ' the query returns one row, the count becomes 6 and the ID is read from Item(5),
                ' the row just appended.
                Dim OldR As Integer = ds.AccDocHeader.Count
                ' SingleRow asks the reader for at most one row, so only the first matching header
                ' is taken.
                ds.AccDocHeader.Load(cmd.ExecuteReader(CommandBehavior.SingleRow), LoadOption.OverwriteChanges)
                If ds.AccDocHeader.Count > OldR Then
                    SecLog.SaveLog("Document AddDocHeader END Found" & DocNum, 0, 0)
                    Return ds.AccDocHeader.Item(ds.AccDocHeader.Count - 1).ID
                Else
                    SecLog.SaveLog("Document AddDocHeader END NotFound" & DocNum, 0, 0)
                    Return 0
                End If
            Finally
                CloseConn()
            End Try
        End Using
    End Function
    ''' <summary>
    ''' Runs the DeleteZeroDocs stored procedure for DocID, with a 2-second timeout. How it gets a
    ''' transaction depends on TransIsMyOwn and on whether LockTrans already exists.
    ''' </summary>
    Public Sub DeleteZeroDocs(ByVal DocID As Long)
        Using cmd As New SqlClient.SqlCommand("DeleteZeroDocs", myConnection)
            cmd.CommandTimeout = 2
            cmd.CommandType = CommandType.StoredProcedure
            Dim AutoTrans As Boolean = False
            If TransIsMyOwn Then
                ' This object owns transactions but none is open, so the connection is reopened
                ' from a closed state and a ReadCommitted transaction is started just for this
                ' call. AutoTrans records that this method must finish that transaction itself.
                If LockTrans Is Nothing Then
                    If myConnection.State = ConnectionState.Open Then myConnection.Close()
                    myConnection.Open()
                    LockTrans = myConnection.BeginTransaction(IsolationLevel.ReadCommitted)
                    cmd.Transaction = LockTrans
                    AutoTrans = True
                ElseIf OpenConn() Then
                    cmd.Transaction = LockTrans
                End If
            Else
                ' When the transaction belongs to someone else, the connection is not opened or
                ' closed here. The command joins LockTrans only if one is set.
                If LockTrans IsNot Nothing Then cmd.Transaction = LockTrans
            End If
            Try
                cmd.Parameters.Add("@DocID", SqlDbType.BigInt)
                cmd.Parameters("@DocID").Value = DocID
                cmd.ExecuteNonQuery()
            Catch ex As Exception
                ' A failure of the procedure is handed to Common.ReportErrors and is not rethrown
                ' from this method.
                Common.ReportErrors(ex, "", True)
            Finally
                ' The Finally block decides the cleanup. A transaction started above is committed,
                ' disposed and cleared, and the connection is closed, whether or not
                ' ExecuteNonQuery succeeded. Any other case goes through CloseConn.
                If AutoTrans Then
                    LockTrans.Commit()
                    LockTrans.Dispose()
                    LockTrans = Nothing
                    Connection.Close()
                Else
                    CloseConn()
                End If
            End Try
        End Using
    End Sub
    ''' <summary>
    ''' Counts the document headers that have no AccDocItem rows and, if there are any, deletes
    ''' their attachments and then the headers. The return value is the count taken before deleting,
    ''' or 0 when any step throws.
    ''' </summary>
    Public Shared Function DeleteEmptyDocs() As Integer
        ' Uses its own connection from PublicValues.GetConnection instead of the instance
        ' connection, which is why this method can be Shared. That connection is closed and
        ' disposed in the Finally block.
        Dim cnnDelete As SqlClient.SqlConnection = PublicValues.GetConnection(240)
        ' READPAST skips rows locked by other sessions, so those headers are neither counted nor
        ' deleted. The returned count covers only rows that were readable when it was taken.
        Using cmd As New SqlClient.SqlCommand("select Count(ID) from AccDocHeader WITH(Readpast) where id in (select ID from AccDocHeader WITH(Readpast) where not id in (Select HeaderID from AccDocItem WITH(NOLOCK)))", cnnDelete)
            cmd.CommandTimeout = cmd.Connection.ConnectionTimeout
            cmd.CommandType = CommandType.Text
            cnnDelete.Open()
            Try
                DeleteEmptyDocs = CInt(cmd.ExecuteScalar)
                If DeleteEmptyDocs > 0 Then
                    ' Attachments are deleted first because their filter looks up header IDs that
                    ' still have no items. If the headers were deleted first, this subquery would
                    ' find nothing and the attachments would remain.
                    cmd.CommandText = "delete AccDocAttach WITH(Readpast) where id in (select ID from AccDocHeader WITH(Readpast) where not id in (Select HeaderID from AccDocItem WITH(NOLOCK)))"
                    cmd.ExecuteScalar()
                    cmd.CommandText = "delete AccDocHeader WITH(Readpast) where id in (select ID from AccDocHeader WITH(Readpast) where not id in (Select HeaderID from AccDocItem WITH(NOLOCK)))"
                    cmd.ExecuteScalar()
                End If
            Catch
                ' Any error, including one in the deletes after a positive count, makes the result
                ' 0.
                DeleteEmptyDocs = 0
            Finally
                cnnDelete.Close()
                cnnDelete.Dispose()
            End Try
        End Using
    End Function
    ''' <summary>
    ''' Replaces every AccDocItem RelationTableID of 10000000 or more with the ID of the related row
    ''' found through the dataset's relations, then saves AccDocItem. The method uses the table's
    ''' DefaultView, and its RowFilter is still set when the method returns.
    ''' </summary>
    Public Shared Sub UpdateRelationTableIDs(ds As dsDoc)
        ds.AccDocItem.DefaultView.RowFilter = "RelationTableID>=10000000"
        ' The outer loop always takes the first row left in the filtered view. It ends only
        ' because every branch below leaves that row with a RelationTableID under 10000000, which
        ' drops the row out of the view.
        While ds.AccDocItem.DefaultView.Count > 0
            Dim drWorking As dsDoc.AccDocItemRow = ds.AccDocItem.DefaultView(0).Row
            ' RelationTable selects which child relation gives the real ID. Most cases share a
            ' pattern: find RT from any item carrying the same type and old ID, then write RT to
            ' all such items.
            Select Case drWorking.RelationTable
                Case RelatedObjectType.ChequeIn
                    ' RT starts at -1 to mean "no related row found yet". OldTableID keeps the
                    ' value being replaced, because the rows are changed later.
                    Dim i As Integer, RT As Long = -1, OldTableID As Long = drWorking.RelationTableID
                    ' Every item in the view with the same old ID and type is checked. When
                    ' several have related rows, the last one found sets RT.
                    For i = 0 To ds.AccDocItem.DefaultView.Count - 1 Step 1
                        Dim dr As dsDoc.AccDocItemRow = ds.AccDocItem.DefaultView(i).Row
                        If dr.RelationTableID = OldTableID AndAlso dr.RelationTable = RelatedObjectType.ChequeIn Then
                            If dr.GetAccChequeInRowsByAccDocItem_AccChequeIn.Length > 0 Then
                                RT = dr.GetAccChequeInRowsByAccDocItem_AccChequeIn(0).ID
                            End If
                        End If
                    Next
                    i = ds.AccDocItem.DefaultView.Count
                    ' No related cheque row was found, so the items are set to 0.
                    If RT = -1 Then RT = 0
                    i = ds.AccDocItem.DefaultView.Count
                    ' The walk runs from the end of the view backwards. Each row that gets a value
                    ' under 10000000 leaves the filtered view, so indexes still to be visited do
                    ' not shift. For example, with 3 matching rows, i takes the values 2, 1 and 0,
                    ' and each row drops out after its update.
                    While i > 0
                        i -= 1
                        Dim dr As dsDoc.AccDocItemRow = ds.AccDocItem.DefaultView(i).Row
                        If dr.RelationTableID = OldTableID AndAlso dr.RelationTable = RelatedObjectType.ChequeIn Then
                            dr.RelationTableID = RT
                        End If
                    End While

                ' Same steps as ChequeIn, but read through the AccDocItem_AccChequeIn1 relation.
                Case RelatedObjectType.ChequeInCash
                    Dim i As Integer, RT As Long = -1, OldTableID As Long = drWorking.RelationTableID
                    For i = 0 To ds.AccDocItem.DefaultView.Count - 1 Step 1
                        Dim dr As dsDoc.AccDocItemRow = ds.AccDocItem.DefaultView(i).Row
                        If dr.RelationTableID = OldTableID AndAlso dr.RelationTable = RelatedObjectType.ChequeInCash Then
                            If dr.GetAccChequeInRowsByAccDocItem_AccChequeIn1.Length > 0 Then
                                RT = dr.GetAccChequeInRowsByAccDocItem_AccChequeIn1(0).ID
                            End If
                        End If
                    Next
                    i = ds.AccDocItem.DefaultView.Count
                    If RT = -1 Then RT = 0
                    i = ds.AccDocItem.DefaultView.Count
                    While i > 0
                        i -= 1
                        Dim dr As dsDoc.AccDocItemRow = ds.AccDocItem.DefaultView(i).Row
                        If dr.RelationTableID = OldTableID AndAlso dr.RelationTable = RelatedObjectType.ChequeInCash Then
                            dr.RelationTableID = RT
                        End If
                    End While

                ' Uses the same AccDocItem_AccChequeIn1 relation as ChequeInCash, while matching
                ' on the ChequeInReturn type.
                Case RelatedObjectType.ChequeInReturn
                    Dim i As Integer, RT As Long = -1, OldTableID As Long = drWorking.RelationTableID
                    For i = 0 To ds.AccDocItem.DefaultView.Count - 1 Step 1
                        Dim dr As dsDoc.AccDocItemRow = ds.AccDocItem.DefaultView(i).Row
                        If dr.RelationTableID = OldTableID AndAlso dr.RelationTable = RelatedObjectType.ChequeInReturn Then
                            If dr.GetAccChequeInRowsByAccDocItem_AccChequeIn1.Length > 0 Then
                                RT = dr.GetAccChequeInRowsByAccDocItem_AccChequeIn1(0).ID
                            End If
                        End If
                    Next
                    i = ds.AccDocItem.DefaultView.Count
                    If RT = -1 Then RT = 0
                    i = ds.AccDocItem.DefaultView.Count
                    While i > 0
                        i -= 1
                        Dim dr As dsDoc.AccDocItemRow = ds.AccDocItem.DefaultView(i).Row
                        If dr.RelationTableID = OldTableID AndAlso dr.RelationTable = RelatedObjectType.ChequeInReturn Then
                            dr.RelationTableID = RT
                        End If
                    End While

                ' The related row comes from the AccChequeOut child rows of the item.
                Case RelatedObjectType.ChequeOut
                    Dim i As Integer, RT As Long = -1, OldTableID As Long = drWorking.RelationTableID
                    For i = 0 To ds.AccDocItem.DefaultView.Count - 1 Step 1
                        Dim dr As dsDoc.AccDocItemRow = ds.AccDocItem.DefaultView(i).Row
                        If dr.RelationTableID = OldTableID AndAlso dr.RelationTable = RelatedObjectType.ChequeOut Then
                            If dr.GetAccChequeOutRows.Length > 0 Then
                                RT = dr.GetAccChequeOutRows(0).ID
                            End If
                        End If
                    Next
                    i = ds.AccDocItem.DefaultView.Count
                    If RT = -1 Then RT = 0
                    i = ds.AccDocItem.DefaultView.Count
                    While i > 0
                        i -= 1
                        Dim dr As dsDoc.AccDocItemRow = ds.AccDocItem.DefaultView(i).Row
                        If dr.RelationTableID = OldTableID AndAlso dr.RelationTable = RelatedObjectType.ChequeOut Then
                            dr.RelationTableID = RT
                        End If
                    End While
                ' The ID is read from the AccChequeOutItemInfo row linked through the cash
                ' relation.
                Case RelatedObjectType.ChequeOutCash
                    Dim i As Integer, RT As Long = -1, OldTableID As Long = drWorking.RelationTableID
                    For i = 0 To ds.AccDocItem.DefaultView.Count - 1 Step 1
                        Dim dr As dsDoc.AccDocItemRow = ds.AccDocItem.DefaultView(i).Row
                        If dr.RelationTableID = OldTableID AndAlso dr.RelationTable = RelatedObjectType.ChequeOutCash Then
                            If dr.GetAccChequeOutItemInfoRowsByAccDocItem_AccChequeOutItemInfo_Cash.Length > 0 Then
                                RT = dr.GetAccChequeOutItemInfoRowsByAccDocItem_AccChequeOutItemInfo_Cash(0).ID
                            End If
                        End If
                    Next
                    i = ds.AccDocItem.DefaultView.Count
                    If RT = -1 Then RT = 0
                    i = ds.AccDocItem.DefaultView.Count
                    While i > 0
                        i -= 1
                        Dim dr As dsDoc.AccDocItemRow = ds.AccDocItem.DefaultView(i).Row
                        If dr.RelationTableID = OldTableID AndAlso dr.RelationTable = RelatedObjectType.ChequeOutCash Then
                            dr.RelationTableID = RT
                        End If
                    End While
                ' Like ChequeOutCash, but through the AccChequeOutItemInfo return relation.
                Case RelatedObjectType.ChequeOutReturn
                    Dim i As Integer, RT As Long = -1, OldTableID As Long = drWorking.RelationTableID
                    For i = 0 To ds.AccDocItem.DefaultView.Count - 1 Step 1
                        Dim dr As dsDoc.AccDocItemRow = ds.AccDocItem.DefaultView(i).Row
                        If dr.RelationTableID = OldTableID AndAlso dr.RelationTable = RelatedObjectType.ChequeOutReturn Then
                            If dr.GetAccChequeOutItemInfoRowsByAccDocItem_AccChequeOutItemInfo_Return.Length > 0 Then
                                RT = dr.GetAccChequeOutItemInfoRowsByAccDocItem_AccChequeOutItemInfo_Return(0).ID
                            End If
                        End If
                    Next
                    i = ds.AccDocItem.DefaultView.Count
                    If RT = -1 Then RT = 0
                    i = ds.AccDocItem.DefaultView.Count
                    While i > 0
                        i -= 1
                        Dim dr As dsDoc.AccDocItemRow = ds.AccDocItem.DefaultView(i).Row
                        If dr.RelationTableID = OldTableID AndAlso dr.RelationTable = RelatedObjectType.ChequeOutReturn Then
                            dr.RelationTableID = RT
                        End If
                    End While
                ' Sell factors get no relation lookup. The value is mirrored around 19999999, so
                ' 10000004 becomes 9999995, which always lands below the filter threshold.
                Case RelatedObjectType.SellFactor
                    drWorking.RelationTableID = 19999999 - drWorking.RelationTableID
                ' Takes the ID of the related AccSellFactorTrucks row.
                Case RelatedObjectType.SellFactorTrucks
                    Dim i As Integer, RT As Long = -1, OldTableID As Long = drWorking.RelationTableID
                    For i = 0 To ds.AccDocItem.DefaultView.Count - 1 Step 1
                        Dim dr As dsDoc.AccDocItemRow = ds.AccDocItem.DefaultView(i).Row
                        If dr.RelationTableID = OldTableID AndAlso dr.RelationTable = RelatedObjectType.SellFactorTrucks Then
                            If dr.GetAccSellFactorTrucksRows.Length > 0 Then
                                RT = dr.GetAccSellFactorTrucksRows(0).ID
                            End If
                        End If
                    Next
                    i = ds.AccDocItem.DefaultView.Count
                    If RT = -1 Then RT = 0
                    i = ds.AccDocItem.DefaultView.Count
                    While i > 0
                        i -= 1
                        Dim dr As dsDoc.AccDocItemRow = ds.AccDocItem.DefaultView(i).Row
                        If dr.RelationTableID = OldTableID AndAlso dr.RelationTable = RelatedObjectType.SellFactorTrucks Then
                            dr.RelationTableID = RT
                        End If
                    End While

                ' Takes the ID of the AccWarehouseDetails row linked to the item.
                Case RelatedObjectType.Warehouse
                    Dim i As Integer, RT As Long = -1, OldTableID As Long = drWorking.RelationTableID
                    For i = 0 To ds.AccDocItem.DefaultView.Count - 1 Step 1
                        Dim dr As dsDoc.AccDocItemRow = ds.AccDocItem.DefaultView(i).Row
                        If dr.RelationTableID = OldTableID AndAlso dr.RelationTable = RelatedObjectType.Warehouse Then
                            If dr.GetAccWarehouseDetailsRows.Length > 0 Then
                                RT = dr.GetAccWarehouseDetailsRows(0).ID
                            End If
                        End If
                    Next
                    i = ds.AccDocItem.DefaultView.Count
                    ' Unlike the cheque cases, a missing warehouse link shows the user a message
                    ' box before the ID falls back to 0.
                    If RT = -1 Then
                        AzMsgBox.Show("به دلیل وضعیت پیش بینی نشده، ممکن است یک یا چند رسید/حوله انبار شما با مشکل مواجه شود" & vbCrLf & vbCrLf &
                                      "ضمن عذرخواهی از مشکل پیش آمده، خواهشمندیم جهت انجام اصلاحات لازم،این مورد را گزارش نمایید.", "خطای داخلی")
                        RT = 0
                    End If
                    i = ds.AccDocItem.DefaultView.Count
                    While i > 0
                        i -= 1
                        Dim dr As dsDoc.AccDocItemRow = ds.AccDocItem.DefaultView(i).Row
                        If dr.RelationTableID = OldTableID AndAlso dr.RelationTable = RelatedObjectType.Warehouse Then
                            dr.RelationTableID = RT
                        End If
                    End While
                ' Reaches the related AccWarehouseDetails row, but stores the ID of its parent
                ' AccWarehouse row rather than the detail's own ID.
                Case RelatedObjectType.WarehouseBreif
                    Dim i As Integer, RT As Long = -1, OldTableID As Long = drWorking.RelationTableID
                    For i = 0 To ds.AccDocItem.DefaultView.Count - 1 Step 1
                        Dim dr As dsDoc.AccDocItemRow = ds.AccDocItem.DefaultView(i).Row
                        If dr.RelationTableID = OldTableID AndAlso dr.RelationTable = RelatedObjectType.WarehouseBreif Then
                            If dr.GetAccWarehouseDetailsRows.Length > 0 Then
                                RT = dr.GetAccWarehouseDetailsRows(0).AccWarehouseRow.ID
                            End If
                        End If
                    Next
                    i = ds.AccDocItem.DefaultView.Count
                    If RT = -1 Then
                        AzMsgBox.Show("به دلیل وضعیت پیش بینی نشده، ممکن است یک یا چند رسید/حوله انبار شما با مشکل مواجه شود" & vbCrLf & vbCrLf &
                                      "ضمن عذرخواهی از مشکل پیش آمده، خواهشمندیم جهت انجام اصلاحات لازم،این مورد را گزارش نمایید.", "خطای داخلی")
                        RT = 0
                    End If
                    i = ds.AccDocItem.DefaultView.Count
                    While i > 0
                        i -= 1
                        Dim dr As dsDoc.AccDocItemRow = ds.AccDocItem.DefaultView(i).Row
                        If dr.RelationTableID = OldTableID AndAlso dr.RelationTable = RelatedObjectType.WarehouseBreif Then
                            dr.RelationTableID = RT
                        End If
                    End While


                ' Reads the warehouse row directly through the AccDocItemAccWarehouseTakhfif
                ' relation.
                Case RelatedObjectType.WarehouseTakhfif
                    Dim i As Integer, RT As Long = -1, OldTableID As Long = drWorking.RelationTableID
                    For i = 0 To ds.AccDocItem.DefaultView.Count - 1 Step 1
                        Dim dr As dsDoc.AccDocItemRow = ds.AccDocItem.DefaultView(i).Row
                        If dr.RelationTableID = OldTableID AndAlso dr.RelationTable = RelatedObjectType.WarehouseTakhfif Then
                            If dr.GetAccWarehouseRowsByAccDocItemAccWarehouseTakhfif.Length > 0 Then
                                RT = dr.GetAccWarehouseRowsByAccDocItemAccWarehouseTakhfif(0).ID
                            End If
                        End If
                    Next
                    i = ds.AccDocItem.DefaultView.Count
                    If RT = -1 Then
                        AzMsgBox.Show("به دلیل وضعیت پیش بینی نشده، ممکن است یک یا چند رسید/حوله انبار شما با مشکل مواجه شود" & vbCrLf & vbCrLf &
                                      "ضمن عذرخواهی از مشکل پیش آمده، خواهشمندیم جهت انجام اصلاحات لازم،این مورد را گزارش نمایید.", "خطای داخلی")
                        ' After the warning, the first loaded warehouse row's ID is used when one
                        ' exists. The value is 0 only when AccWarehouse is empty.
                        If ds.AccWarehouse.Count > 0 Then
                            RT = ds.AccWarehouse(0).ID
                        Else
                            RT = 0
                        End If
                    End If
                    i = ds.AccDocItem.DefaultView.Count
                    While i > 0
                        i -= 1
                        Dim dr As dsDoc.AccDocItemRow = ds.AccDocItem.DefaultView(i).Row
                        If dr.RelationTableID = OldTableID AndAlso dr.RelationTable = RelatedObjectType.WarehouseTakhfif Then
                            dr.RelationTableID = RT
                        End If
                    End While
                ' Same steps as WarehouseTakhfif, including the fallback to the first warehouse
                ' row, through the AccDocItemAccWarehouse1Haml relation.
                Case RelatedObjectType.WarehouseHaml
                    Dim i As Integer, RT As Long = -1, OldTableID As Long = drWorking.RelationTableID
                    For i = 0 To ds.AccDocItem.DefaultView.Count - 1 Step 1
                        Dim dr As dsDoc.AccDocItemRow = ds.AccDocItem.DefaultView(i).Row
                        If dr.RelationTableID = OldTableID AndAlso dr.RelationTable = RelatedObjectType.WarehouseHaml Then
                            If dr.GetAccWarehouseRowsByAccDocItemAccWarehouse1Haml.Length > 0 Then
                                RT = dr.GetAccWarehouseRowsByAccDocItemAccWarehouse1Haml(0).ID
                            End If
                        End If
                    Next
                    i = ds.AccDocItem.DefaultView.Count
                    If RT = -1 Then
                        AzMsgBox.Show("به دلیل وضعیت پیش بینی نشده، ممکن است یک یا چند رسید/حوله انبار شما با مشکل مواجه شود" & vbCrLf & vbCrLf &
                                      "ضمن عذرخواهی از مشکل پیش آمده، خواهشمندیم جهت انجام اصلاحات لازم،این مورد را گزارش نمایید.", "خطای داخلی")
                        If ds.AccWarehouse.Count > 0 Then
                            RT = ds.AccWarehouse(0).ID
                        Else
                            RT = 0
                        End If
                    End If
                    i = ds.AccDocItem.DefaultView.Count
                    While i > 0
                        i -= 1
                        Dim dr As dsDoc.AccDocItemRow = ds.AccDocItem.DefaultView(i).Row
                        If dr.RelationTableID = OldTableID AndAlso dr.RelationTable = RelatedObjectType.WarehouseHaml Then
                            dr.RelationTableID = RT
                        End If
                    End While

                ' Items with no relation type, or with any type not listed above, are reset to 0,
                ' which also removes them from the filtered view.
                Case RelatedObjectType.None
                    drWorking.RelationTableID = 0

                Case Else
                    drWorking.RelationTableID = 0
            End Select
        End While
        ' Writes every pending AccDocItem change to the database through the shared adapter, not
        ' only the RelationTableID updates made here.
        SharedData.daDocItem.Update(ds.AccDocItem)
    End Sub
End Class
