Option Strict Off
Option Explicit On

Imports AccWin.AccTools
Imports AccWin.AccTools.Common
Imports AccWin.AccTools.SharedData
Imports AccWin.AccTools.SecLog
Imports AccWinData
Imports FenletorLib


Partial Public Class Document
    Implements IDisposable

    ''' <summary>
    ''' Loads the document with header ID into ds, then follows its links outward through sell
    ''' factors, cheques, warehouse rows and related documents until the referenced headers and
    ''' items are present. When Lock is set, the header row is also written inside LockTrans so that
    ''' the row stays held by that transaction. When TransIsMyOwn and Lock are both set, the
    ''' connection is left open after return, because closing it would end the transaction that
    ''' holds the lock.
    ''' </summary>
    Public Sub FillByID(ByVal ID As Long, ByVal ds As dsDoc, ByVal Lock As Boolean, ByVal Reload As Boolean, ByVal UseWarehouse As Boolean, Optional ByVal Clear As Boolean = True)
        SecLog.SaveLog("Document FillByID ID=" & ID & " Lock=" & Lock.ToString)

        Using cmd As New SqlClient.SqlCommand("", myConnection)
            cmd.CommandTimeout = cmd.Connection.ConnectionTimeout

            ' A fresh lock is taken only when this object owns the transaction, locking is
            ' requested and this is not a reload. Any earlier LockTrans still bound to a
            ' connection is rolled back first, and the connection is reopened so that the new
            ' ReadCommitted transaction starts on a clean connection. In every other case the
            ' current connection and any existing LockTrans are reused, and LockTrans may be
            ' Nothing here.
            If TransIsMyOwn AndAlso Lock AndAlso Reload = False Then
                If LockTrans IsNot Nothing Then
                    If LockTrans.Connection IsNot Nothing Then
                        LockTrans.Rollback()
                        LockTrans.Dispose()
                        LockTrans = Nothing
                    End If
                End If
                If myConnection.State = ConnectionState.Open Then
                    myConnection.Close()
                End If

                myConnection.Open()
                LockTrans = myConnection.BeginTransaction(IsolationLevel.ReadCommitted)
                cmd.Transaction = LockTrans
            Else
                OpenConn()
                If cmd.Transaction Is Nothing Then
                    cmd.Transaction = LockTrans
                End If
            End If

            Try
                ' Without clearing, rows from earlier calls remain, and each Load with
                ' OverwriteChanges replaces rows with a matching primary key and adds the rest.
                If TransIsMyOwn Then
                    If Clear Then
                        ds.Clear()
                    End If
                End If
                ' Called before constraints are turned off.
                Call FillZeroIDs(ds, cmd)

                ' Constraints are relaxed because child rows such as items are loaded before some
                ' of their parents. They are re-enabled once the whole graph is in.
                ds.EnforceConstraints = False

                cmd.CommandText = "SELECT * FROM AccDocHeader WITH(NOLOCK) WHERE ID=" & ID
                ds.AccDocHeader.Load(cmd.ExecuteReader, LoadOption.OverwriteChanges)

                ' The lock is made by writing the header through daDocHeader inside LockTrans,
                ' which gives the transaction a write lock on the row until it is committed or
                ' rolled back.
                If Lock Then
                    If ds.AccDocHeader.FindByID(ID) IsNot Nothing Then
                        Try
                            Call SetDataAdapterTransaction(daDocHeader, LockTrans)
                            Call SetConnection(daDocHeader, myConnection)
                            ' The trailing space is toggled so that the row really changes without
                            ' growing on repeated locks: "Pay" is saved as "Pay ", and the next
                            ' lock saves it back as "Pay".
                            If ds.AccDocHeader.FindByID(ID).Description.EndsWith(" ") Then
                                ds.AccDocHeader.FindByID(ID).Description = ds.AccDocHeader.FindByID(ID).Description.Substring(0, ds.AccDocHeader.FindByID(ID).Description.Length - " ".Length)
                            Else
                                ds.AccDocHeader.FindByID(ID).Description &= " "
                            End If

                            daDocHeader.Update(ds.AccDocHeader)
                        Finally
                            ' Called in a Finally, so it runs even when Update throws.
                            Call SetConnection(daDocHeader)
                        End Try
                    End If
                End If

                cmd.CommandText = "SELECT * FROM AccDocItem WITH(NOLOCK) WHERE HeaderID=" & ID & " ORDER BY ShowOrder"
                ds.AccDocItem.Load(cmd.ExecuteReader, LoadOption.OverwriteChanges)
                ' Only items with RelationID>0 carry links to sell factors, cheques and warehouse
                ' rows, and the queries below filter on that same condition.
                Dim strDocItemID As String = GetIDListByFilter(ds.AccDocItem, "RelationID>0", "ID")

                ' All cheque info rows are loaded, whatever the document, and titled through
                ' ChequeOut.SetChequeInfoTitle.
                cmd.CommandText = "SELECT * FROM AccChequeInfo WITH(NOLOCK)"
                ds.AccChequeInfo.Load(cmd.ExecuteReader, LoadOption.OverwriteChanges)
                Call ChequeOut.SetChequeInfoTitle(ds.AccChequeInfo)
                ' The comparison treats "(-1)" as the list for no linked items. In that case all
                ' sell factor and cheque lookups are skipped, and execution resumes at the forms
                ' and free cheques, which do not depend on RelationID.
                If strDocItemID = "(-1)" Then GoTo SkipExtraInfo

                ' A sell factor belongs here either directly through one of the linked items, or
                ' indirectly through a truck row that points to one of them.
                cmd.CommandText = "SELECT * FROM AccSellFactor WITH(NOLOCK) WHERE DocItemID IN (SELECT ID FROM AccDocItem WITH(NOLOCK) WHERE RelationID>0 and HeaderID=" & ID & ") OR ID IN (SELECT SellFactorID FROM AccSellFactorTrucks WITH(NOLOCK) WHERE DocItemID IN (SELECT ID FROM AccDocItem WITH(NOLOCK) WHERE RelationID>0 and HeaderID=" & ID & "))"
                ds.AccSellFactor.Load(cmd.ExecuteReader, LoadOption.OverwriteChanges)
                If ds.AccSellFactor.Count > 0 Then
                    Dim SellFactorID As String = GetIDList(ds.AccSellFactor, "ID", False)
                    cmd.CommandText = "SELECT * FROM AccSellFactorTrucks WITH(NOLOCK) WHERE SellFactorID IN " & SellFactorID
                    ds.AccSellFactorTrucks.Load(cmd.ExecuteReader, LoadOption.OverwriteChanges)
                    cmd.CommandText = "SELECT * FROM AccSellFactorTrucksView WITH(NOLOCK) WHERE SellFactorID IN " & SellFactorID
                    ds.AccSellFactorTrucksView.Load(cmd.ExecuteReader, LoadOption.OverwriteChanges)
                End If

                ' A cheque-in row is related if any of its three item columns (DocItemID,
                ' CashDocItemID or ReturnDocItemID) points to a linked item of this document.
                cmd.CommandText = "SELECT * FROM AccChequeIn WITH(NOLOCK) WHERE DocItemID IN (SELECT ID FROM AccDocItem WITH(NOLOCK) WHERE RelationID>0 and HeaderID=" & ID & ") OR CashDocItemID IN (SELECT ID FROM AccDocItem WITH(NOLOCK) WHERE RelationID>0 and HeaderID=" & ID & ") OR ReturnDocItemID IN (SELECT ID FROM AccDocItem WITH(NOLOCK) WHERE RelationID>0 and HeaderID=" & ID & ")"
                ds.AccChequeIn.Load(cmd.ExecuteReader, LoadOption.OverwriteChanges)
                If ds.AccChequeIn.Count > 0 Then
                    Dim strAccChequeInID As String = GetIDList(ds.AccChequeIn, "ID", False)
                    cmd.CommandText = "SELECT * FROM AccChequeInCredit WITH(NOLOCK) WHERE ChequeInID IN " & strAccChequeInID
                    ds.AccChequeInCredit.Load(cmd.ExecuteReader, LoadOption.OverwriteChanges)
                    cmd.CommandText = "SELECT * FROM AccChequeInOwner WITH(NOLOCK) WHERE ChequeInID IN " & strAccChequeInID
                    ds.AccChequeInOwner.Load(cmd.ExecuteReader, LoadOption.OverwriteChanges)
                End If

                cmd.CommandText = "SELECT * FROM AccChequeOut WITH(NOLOCK) WHERE DocItemID IN (SELECT ID FROM AccDocItem WITH(NOLOCK) WHERE RelationID>0 and HeaderID=" & ID & ")"
                ds.AccChequeOut.Load(cmd.ExecuteReader, LoadOption.OverwriteChanges)
                Dim AccChequeOutID As String = GetIDList(ds.AccChequeOut, "ID", False)
                ' Item info rows are matched both by the cheque-outs just loaded and by their own
                ' cash and return item columns. This can reach cheque-outs that the first query
                ' missed.
                cmd.CommandText = "SELECT * FROM AccChequeOutItemInfo WITH(NOLOCK) WHERE ChequeOutID IN " & AccChequeOutID & " OR CashDocItemID IN (SELECT ID FROM AccDocItem WITH(NOLOCK) WHERE RelationID>0 and HeaderID=" & ID & ") OR ReturnDocItemID IN (SELECT ID FROM AccDocItem WITH(NOLOCK) WHERE RelationID>0 and HeaderID=" & ID & ")"
                ds.AccChequeOutItemInfo.Load(cmd.ExecuteReader, LoadOption.OverwriteChanges)
                cmd.CommandText = "SELECT * FROM AccChequeOutDebit WITH(NOLOCK) WHERE ChequeOutID IN " & AccChequeOutID
                ds.AccChequeOutDebit.Load(cmd.ExecuteReader, LoadOption.OverwriteChanges)

                ' This brings in the cheque-outs reached only through item info. Rows already
                ' loaded are overwritten, not duplicated.
                cmd.CommandText = "SELECT * FROM AccChequeOut WITH(NOLOCK) WHERE ID IN " & GetIDList(ds.AccChequeOutItemInfo, "ChequeOutID", False)
                ds.AccChequeOut.Load(cmd.ExecuteReader, LoadOption.OverwriteChanges)
SkipExtraInfo:
                cmd.CommandText = "SELECT * FROM AccSelAndBuyForm1 WITH(NOLOCK) WHERE DocItemID IN (SELECT ID FROM AccDocItem WITH(NOLOCK) WHERE HeaderID=" & ID & ")"
                ds.AccSelAndBuyForm1.Load(cmd.ExecuteReader, LoadOption.OverwriteChanges)
                cmd.CommandText = "SELECT * FROM AccChequeFree WITH(NOLOCK) WHERE DocItemID IN (SELECT ID FROM AccDocItem WITH(NOLOCK) WHERE HeaderID=" & ID & ")"
                ds.AccChequeFree.Load(cmd.ExecuteReader, LoadOption.OverwriteChanges)

                ' The warehouse rows are loaded first, and the documents that their
                ' HamlDocHeaderID, TakhfifDocHeaderID, HamlDocItemID and TakhfifDocItemID columns
                ' point to are then added.
                If UseWarehouse Then
                    cmd.CommandText = "SELECT * FROM AccWarehouseDetails WITH(NOLOCK) WHERE DocItemID IN (SELECT ID FROM AccDocItem WITH(NOLOCK) WHERE RelationID>0 and HeaderID=" & ID & ")"
                    ds.AccWarehouseDetails.Load(cmd.ExecuteReader, LoadOption.OverwriteChanges)
                    cmd.CommandText = "SELECT * FROM ViwAccWarehouseDetails WITH(NOLOCK) WHERE DocItemID IN (SELECT ID FROM AccDocItem WITH(NOLOCK) WHERE RelationID>0 and HeaderID=" & ID & ")"
                    ds.ViwAccWarehouseDetails.Load(cmd.ExecuteReader, LoadOption.OverwriteChanges)

                    cmd.CommandText = "SELECT * FROM AccWarehouse WITH(NOLOCK) WHERE ID IN " & GetIDList(ds.AccWarehouseDetails, "WarehouseID", False)
                    ds.AccWarehouse.Load(cmd.ExecuteReader, LoadOption.OverwriteChanges)
                    cmd.CommandText = "SELECT * FROM AccDocHeader WITH(NOLOCK) WHERE ID IN " & GetIDList(ds.AccWarehouse, "HamlDocHeaderID", False) & " OR ID IN " & GetIDList(ds.AccWarehouse, "TakhfifDocHeaderID", False)
                    ds.AccDocHeader.Load(cmd.ExecuteReader, LoadOption.OverwriteChanges)
                    cmd.CommandText = "SELECT * FROM AccDocItem WITH(NOLOCK) WHERE ID IN " & GetIDList(ds.AccWarehouse, "HamlDocItemID", False) & " OR ID IN " & GetIDList(ds.AccWarehouse, "TakhfifDocItemID", False)
                    ds.AccDocItem.Load(cmd.ExecuteReader, LoadOption.OverwriteChanges)

                    ' These are the documents and items that each warehouse detail row itself
                    ' refers to.
                    cmd.CommandText = "SELECT * FROM AccDocHeader WITH(NOLOCK) WHERE ID IN " & GetIDList(ds.AccWarehouseDetails, "DocHeaderID", False)
                    ds.AccDocHeader.Load(cmd.ExecuteReader, LoadOption.OverwriteChanges)
                    cmd.CommandText = "SELECT * FROM AccDocItem WITH(NOLOCK) WHERE ID IN " & GetIDList(ds.AccWarehouseDetails, "DocItemID", False)
                    ds.AccDocItem.Load(cmd.ExecuteReader, LoadOption.OverwriteChanges)
                End If

                ' Every item column across the sell factor, truck and cheque tables is gathered
                ' into one query, so that items of other documents linked to this one are loaded
                ' as well.
                cmd.CommandText = "SELECT * FROM AccDocItem WITH(NOLOCK) WHERE ID IN " & GetIDList(ds.AccSellFactor, "DocItemID", False) & " OR ID IN " & GetIDList(ds.AccSellFactorTrucks, "DocItemID", False) & " OR ID IN " & GetIDList(ds.AccChequeIn, "DocItemID", False) & " OR ID IN " & GetIDList(ds.AccChequeIn, "CashDocItemID", False) & " OR ID IN " & GetIDList(ds.AccChequeIn, "ReturnDocItemID", False) & " OR ID IN " & GetIDList(ds.AccChequeOut, "DocItemID", False) & " OR ID IN " & GetIDList(ds.AccChequeOutItemInfo, "CashDocItemID", False) & " OR ID IN " & GetIDList(ds.AccChequeOutItemInfo, "ReturnDocItemID", False)
                ds.AccDocItem.Load(cmd.ExecuteReader, LoadOption.OverwriteChanges)
                ' The following steps close the graph in alternation. Headers are loaded for known
                ' items, then all items of those headers, then the headers of those items again.
                ' For example, a cheque-in pointing to an item of document 50 brings that item,
                ' then header 50, then every item of document 50.
                cmd.CommandText = "SELECT * FROM AccDocHeader WITH(NOLOCK) WHERE ID IN " & GetIDList(ds.AccSellFactorTrucks, "DocHeaderID", False) & " OR ID IN " & GetIDList(ds.AccDocItem, "HeaderID", False)
                ds.AccDocHeader.Load(cmd.ExecuteReader, LoadOption.OverwriteChanges)
                cmd.CommandText = "SELECT * FROM AccDocItem WITH(NOLOCK) WHERE HeaderID IN " & GetIDList(ds.AccDocHeader, "ID", False)
                ds.AccDocItem.Load(cmd.ExecuteReader, LoadOption.OverwriteChanges)
                cmd.CommandText = "SELECT * FROM AccDocHeader WITH(NOLOCK) WHERE ID IN " & GetIDList(ds.AccDocItem, "HeaderID", False)
                ds.AccDocHeader.Load(cmd.ExecuteReader, LoadOption.OverwriteChanges)

                ' Attachments are fetched for every header collected above, not only for the
                ' requested one.
                cmd.CommandText = "SELECT * FROM AccDocAttach WITH(NOLOCK) WHERE DocHeaderID IN " & GetIDList(ds.AccDocHeader, "ID", False)
                ds.AccDocAttach.Load(cmd.ExecuteReader, LoadOption.OverwriteChanges)

                ' A failure to re-enable constraints is reported along with the loaded header IDs
                ' and does not propagate, so the method still returns normally.
                Try
                    ds.EnforceConstraints = True
                Catch ex As Exception
                    azExceptionShow.Show(ex, "خطا در ارتباطات - " & GetIDList(ds.AccDocHeader, "ID", False), "به نظر میرسد برخی اطلاعات این سند صحیح نیست." & vbNewLine & "لطقا در صورت تکرار این خطا به پشتیبانی اطلاع دهید.")
                End Try

                SecLog.SaveLog("Document FillByID END AccDocHeaderCount=" & ds.AccDocHeader.Count)
            Finally
                ' The connection stays open only when this object owns the transaction and holds a
                ' lock, keeping LockTrans usable.
                If TransIsMyOwn = False OrElse Lock = False Then
                    CloseConn()
                End If
            End Try
        End Using
    End Sub


    ''' <summary>
    ''' Loads every header matching Filter, plus their items, into ds after clearing it. Filter is
    ''' inserted as raw SQL after WHERE.
    ''' </summary>
    Public Sub FillByFilter(ByVal Filter As String, ByVal ds As dsDoc, ByVal dsAcc As dsAccounts)

        Using cmd As New SqlClient.SqlCommand("", myConnection)
            cmd.CommandTimeout = cmd.Connection.ConnectionTimeout
            OpenConn()

            Try
                ds.Clear()

                ds.EnforceConstraints = False

                cmd.CommandText = "SELECT * FROM AccDocHeader WITH(NOLOCK) WHERE " & Filter
                ds.AccDocHeader.Load(cmd.ExecuteReader, LoadOption.OverwriteChanges)

                ' The same Filter is repeated in a subquery so that the items are exactly those
                ' belonging to the headers just loaded.
                cmd.CommandText = "SELECT * FROM AccDocItem WITH(NOLOCK) WHERE HeaderID in (SELECT ID FROM AccDocHeader WITH(NOLOCK) WHERE " & Filter & ")"
                ds.AccDocItem.Load(cmd.ExecuteReader, LoadOption.OverwriteChanges)

                ' The account tables are optional and are loaded in full, with no filter, only
                ' when dsAcc is supplied.
                If dsAcc IsNot Nothing Then
                    cmd.CommandText = "SELECT * FROM AccTotal WITH(NOLOCK)"
                    dsAcc.AccTotal.Load(cmd.ExecuteReader, LoadOption.OverwriteChanges)
                    cmd.CommandText = "SELECT * FROM AccControl WITH(NOLOCK)"
                    dsAcc.AccControl.Load(cmd.ExecuteReader, LoadOption.OverwriteChanges)
                    cmd.CommandText = "SELECT * FROM AccDetail WITH(NOLOCK)"
                    dsAcc.AccDetail.Load(cmd.ExecuteReader, LoadOption.OverwriteChanges)
                End If

                ' Constraints are restored only when the Shift key is up at this moment. If Shift
                ' is held, ds is left with constraints off.
                If My.Computer.Keyboard.ShiftKeyDown = False Then
                    ds.EnforceConstraints = True
                End If

            Finally
                CloseConn()
            End Try
        End Using
    End Sub

    ''' <summary>
    ''' Replaces the contents of one table in ds with the rows of the database table of the same
    ''' name. Table is used both as the DataSet table key and as the SQL table name.
    ''' </summary>
    Public Sub FillTableByFilter(ByVal ds As DataSet, ByVal Table As String, ByVal Filter As String)
        SecLog.SaveLog("Document FillTableByFilter Table=" & Table & " Filter=" & Filter)

        Using cmd As New SqlClient.SqlCommand("", myConnection)
            cmd.CommandTimeout = cmd.Connection.ConnectionTimeout
            ' LockTrans is attached only when OpenConn reports True.
            If OpenConn() = True Then
                cmd.Transaction = LockTrans
            End If
            Try
                ' Only this table is cleared. Other tables in ds keep their rows.
                ds.Tables(Table).Clear()

                ' Constraints are switched off and not switched back on here, so ds leaves this
                ' method with them off.
                ds.EnforceConstraints = False

                cmd.CommandText = "SELECT * FROM " & Table & " WITH(NOLOCK)"
                ' An empty Filter loads the whole table, and any other value is appended as raw
                ' SQL after WHERE.
                If Filter <> "" Then
                    cmd.CommandText &= " Where " & Filter
                End If

                ds.Tables(Table).Load(cmd.ExecuteReader, LoadOption.OverwriteChanges)
                SecLog.SaveLog("Document FillTableByFilter Count=" & ds.Tables(Table).Rows.Count)
            Finally
                CloseConn()
            End Try
        End Using
    End Sub
    ''' <summary>
    ''' Counts the rows of Table that match Filter, with an empty Filter counting every row.
    ''' </summary>
    Public Function CountTableByFilter(ByVal Table As String, ByVal Filter As String) As Integer
        Using cmd As New SqlClient.SqlCommand("", myConnection)
            cmd.CommandTimeout = cmd.Connection.ConnectionTimeout
            If OpenConn() = True Then
                cmd.Transaction = LockTrans
            End If
            Try
                Dim obj As Object
                Try
                    ' Distinct IDs are counted first, so that a filter producing repeated IDs
                    ' counts each one once.
                    cmd.CommandText = "SELECT Count(DISTINCT ID) as Num FROM " & Table & " WITH(NOLOCK)"
                    If Filter <> "" Then
                        cmd.CommandText &= " Where " & Filter
                    End If
                    obj = cmd.ExecuteScalar
                Catch ex As Exception
                    ' On any failure, such as a table without an ID column, the same text is
                    ' re-run as Count(*) with the filter kept. An error from this second attempt
                    ' propagates.
                    cmd.CommandText = cmd.CommandText.Replace("Count(DISTINCT ID)", "Count(*)")
                    obj = cmd.ExecuteScalar
                End Try
                ' A null or DBNull scalar is reported as 0.
                If obj Is Nothing OrElse obj Is DBNull.Value Then
                    Return 0
                Else
                    Return CType(obj, Long)
                End If
            Finally
                CloseConn()
            End Try
        End Using
    End Function

    ''' <summary>
    ''' Runs caller-supplied SQL and returns the first column of the first row as a count. No row or
    ''' a NULL value gives 0.
    ''' </summary>
    Public Function CountByCommand(ByVal CommandText As String) As Integer
        Using cmd As New SqlClient.SqlCommand(CommandText, myConnection)
            cmd.CommandTimeout = cmd.Connection.ConnectionTimeout
            If OpenConn() = True Then
                cmd.Transaction = LockTrans
            End If
            Try
                Dim obj As Object = cmd.ExecuteScalar
                If obj Is Nothing OrElse obj Is DBNull.Value Then
                    Return 0
                Else
                    Return CType(obj, Long)
                End If
            Finally
                CloseConn()
            End Try
        End Using
    End Function
    ''' <summary>
    ''' Counts the rows of Table in two stages. Filter1 restricts the rows before they are grouped
    ''' by DaysEnd, and Filter2 then filters those groups, where it can refer to DaysEnd and Num.
    ''' The surviving Num values are summed. For example, with DaysEnd values 1, 1 and 2, the groups
    ''' are (1, 2) and (2, 1). With Filter2 "DaysEnd&gt;1" the result is 1.
    ''' </summary>
    Public Function CountTableByFilter(ByVal Table As String, ByVal Filter1 As String, ByVal Filter2 As String) As Integer
        Using cmd As New SqlClient.SqlCommand("", myConnection)
            cmd.CommandTimeout = cmd.Connection.ConnectionTimeout
            If OpenConn() = True Then
                cmd.Transaction = LockTrans
            End If
            Try
                cmd.CommandText = "select Sum(Num) from (SELECT DaysEnd, Count(*) as Num FROM " & Table & " WITH(NOLOCK)"
                If Filter1 <> "" Then
                    cmd.CommandText &= " Where " & Filter1
                End If
                cmd.CommandText &= " group by DaysEnd) as t "
                If Filter2 <> "" Then
                    cmd.CommandText &= " Where " & Filter2
                End If

                Dim obj As Object = cmd.ExecuteScalar
                ' When no group survives, SUM returns NULL, and that NULL is reported here as 0.
                If obj Is Nothing OrElse obj Is DBNull.Value Then
                    Return 0
                Else
                    Return CType(obj, Integer)
                End If

            Finally
                CloseConn()
            End Try
        End Using
    End Function
End Class
