' Merges and bulk-deletes accounting documents, loads cheque-linked document rows, checks whether
' invoice and warehouse records exist, and finds warehouse receipts that still have an unpaid
' balance. The shared methods run on MainConnection; they open it only when it is closed and close
' it only if they opened it, so a caller's open connection stays open. The instance methods build
' SQL text on myConnection, join LockTrans whenever OpenConn returns True, and call CloseConn in a
' Finally. The Cash and Paya method pairs share one remainder query and differ only in the
' FormData prefix and the database functions that parse it.
Imports System.Data.Common
Imports System.Data.SqlClient
Imports AccWin.AccTools
Imports FenletorLib
Imports AccWin.AccTools.SharedData
Imports AccWin.AccTools.AccMesseges
Imports AccWin.AccCompare.AccPrice
Imports AccWinData
Imports AccWin.CRMJoin
Partial Public Class Document
    Implements IDisposable

    ''' <summary>
    ''' Looks up the internal IDs of both document numbers through a temporary Document instance,
    ''' then passes those IDs to CombineDocs. The temporary instance is disposed once the call
    ''' returns.
    ''' </summary>
    Public Shared Function CombineDocs(ByVal NumFrom As Integer, ByVal NumTo As Integer)
        ' Writes the request to the security log before any database work, so the attempt is
        ' logged even if the lookup or merge fails.
        AccTools.SecLog.SaveLog("Document Shared CombineDocs Number " & NumFrom & " Into Number " & NumTo)
        Using CustDoc As New Document
            Return CombineDocs(CustDoc.GetIDByNumber(NumFrom), CustDoc.GetIDByNumber(NumTo))
        End Using
    End Function

    ''' <summary>
    ''' Deletes every document whose number lies in the inclusive range NumFrom to NumTo, together
    ''' with its items. For example, 10 and 12 remove documents 10, 11 and 12.
    ''' </summary>
    Public Shared Function DeleteDocs(ByVal NumFrom As Long, ByVal NumTo As Long)
        AccTools.SecLog.SaveLog("Document Shared DeleteDocs Num " & NumFrom & " to " & NumTo)
        Using cmd As New SqlClient.SqlCommand("", MainConnection)
            ' Records whether this call opened the shared connection, so the Finally closes only a
            ' connection it opened itself.
            Dim l_Open As Boolean = False
            If MainConnection.State = ConnectionState.Closed Then
                MainConnection.Open()
                l_Open = True
            End If
            Try
                ' Items must go first: this subquery finds their headers through AccDocHeader, so
                ' deleting headers first would leave those items unmatched.
                cmd.CommandText = "Delete AccDocitem where HeaderID in (Select ID from AccDocHeader where number BETWEEN " & NumFrom & " AND " & NumTo & ")"
                cmd.ExecuteScalar()
                cmd.CommandText = "Delete AccDocHeader where number BETWEEN " & NumFrom & " AND " & NumTo
                ' Returns whatever ExecuteScalar yields for the header delete. The delete
                ' statement itself produces no result set.
                Return cmd.ExecuteScalar
            Finally
                If l_Open Then
                    MainConnection.Close()
                End If
            End Try
        End Using
    End Function
    ''' <summary>
    ''' Runs the CombineDocs stored procedure with the two document IDs as BigInt parameters and
    ''' returns the first column of its first result row.
    ''' </summary>
    Public Shared Function CombineDocs(ByVal IDFrom As Long, ByVal IDTo As Long)
        AccTools.SecLog.SaveLog("Document Shared CombineDocs ID " & IDFrom & " Into ID " & IDTo)
        Using cmd As New SqlClient.SqlCommand("CombineDocs", MainConnection)
            Dim l_Open As Boolean = False
            If MainConnection.State = ConnectionState.Closed Then
                MainConnection.Open()
                l_Open = True
            End If
            Try
                cmd.CommandType = CommandType.StoredProcedure
                cmd.Parameters.Add("@IDFrom", SqlDbType.BigInt)
                cmd.Parameters("@IDFrom").Value = IDFrom
                cmd.Parameters.Add("@IDTo", SqlDbType.BigInt)
                cmd.Parameters("@IDTo").Value = IDTo
                Return cmd.ExecuteScalar
            Finally
                If l_Open Then
                    MainConnection.Close()
                End If
            End Try
        End Using
    End Function
    ''' <summary>
    ''' Loads into ds the free-cheque rows with this cheque number, the document items those rows
    ''' point to through DocItemID, and the headers of those items. Rows whose keys are already in
    ''' the dataset are overwritten.
    ''' </summary>
    Public Sub FindChequeFree(ds As dsDoc, ChequeNo As Decimal)

        Using cmd As New SqlCommand("", myConnection)
            cmd.CommandTimeout = cmd.Connection.ConnectionTimeout
            If OpenConn() Then
                cmd.Transaction = LockTrans
            End If

            Try
                ' Constraints stay off while the three tables load separately, so a row is not
                ' rejected when its related rows arrive in a later load. Turning them back on at
                ' the end checks all loaded rows at once.
                ds.EnforceConstraints = False
                cmd.CommandText = "SELECT * FROM AccChequeFree WITH(NOLOCK) WHERE ChequeNo=" & ChequeNo
                ds.AccChequeFree.Load(cmd.ExecuteReader, LoadOption.OverwriteChanges)
                ' Builds the header query by nesting: cheque rows give item IDs, item IDs give
                ' HeaderIDs, and HeaderIDs select headers. Each step wraps the previous
                ' CommandText.
                cmd.CommandText = "SELECT DocItemID FROM AccChequeFree WITH(NOLOCK) WHERE ChequeNo=" & ChequeNo
                ' ID <> 0 leaves out zero IDs at both the item and the header level.
                cmd.CommandText = "SELECT HeaderID FROM AccDocItem WITH(NOLOCK) WHERE ID <> 0 AND ID IN (" & cmd.CommandText & ")"
                cmd.CommandText = "SELECT * FROM AccDocHeader WITH(NOLOCK) WHERE ID<>0 AND ID IN (" & cmd.CommandText & ")"
                ds.AccDocHeader.Load(cmd.ExecuteReader, LoadOption.OverwriteChanges)
                ' The item query is rebuilt from the cheque subquery because CommandText now holds
                ' the header query.
                cmd.CommandText = "SELECT DocItemID FROM AccChequeFree WITH(NOLOCK) WHERE ChequeNo=" & ChequeNo
                cmd.CommandText = "SELECT * FROM AccDocItem WITH(NOLOCK) WHERE ID <> 0 AND ID IN (" & cmd.CommandText & ")"
                ds.AccDocItem.Load(cmd.ExecuteReader, LoadOption.OverwriteChanges)
                ds.EnforceConstraints = True
            Finally
                CloseConn()
            End Try
        End Using

    End Sub
    ''' <summary>
    ''' Returns True only when an AccFactor row with this ID exists and that ID is positive. A
    ''' missing row makes ExecuteScalar return Nothing, which gives False. An ID of 0 or less also
    ''' gives False, even if such a row exists.
    ''' </summary>
    Public Function IsFactorExists(ByVal FactorID As Long) As Boolean
        Using cmd As New SqlCommand("SELECT ID FROM AccFactor WITH(NOLOCK) WHERE ID=" & FactorID, myConnection)
            cmd.CommandTimeout = cmd.Connection.ConnectionTimeout
            If OpenConn() Then
                cmd.Transaction = LockTrans
            End If
            Try
                Dim OBJ As Object = cmd.ExecuteScalar
                If OBJ Is Nothing OrElse OBJ Is DBNull.Value Then
                    Return False
                Else
                    Return CLng(OBJ) > 0
                End If
            Finally
                CloseConn()
            End Try
        End Using
    End Function

    ''' <summary>
    ''' Same test as IsFactorExists, run against AccSellFactor.
    ''' </summary>
    Public Function IsSellFactorExists(ByVal SellFactorID As Long) As Boolean
        Using cmd As New SqlCommand("SELECT ID FROM AccSellFactor WITH(NOLOCK) WHERE ID=" & SellFactorID, myConnection)
            cmd.CommandTimeout = cmd.Connection.ConnectionTimeout
            If OpenConn() Then
                cmd.Transaction = LockTrans
            End If
            Try
                Dim OBJ As Object = cmd.ExecuteScalar
                If OBJ Is Nothing OrElse OBJ Is DBNull.Value Then
                    Return False
                Else
                    Return CLng(OBJ) > 0
                End If
            Finally
                CloseConn()
            End Try
        End Using
    End Function

    ''' <summary>
    ''' Counts the warehouse documents created from the given form (FromForm plus FormID) in the
    ''' given direction. The enum is written into the SQL as its numeric value.
    ''' </summary>
    Public Function IsWareCount(ByVal FactorID As Long, ByVal FromForm As Integer, ByVal InOrOut As AccTools.AccTypes.WarehouseType) As Integer
        Using cmd As New SqlCommand("SELECT Count(ID) FROM AccWarehouse WITH(NOLOCK) WHERE InOROut=" & InOrOut & " and FromForm=" & FromForm & " AND FormID=" & FactorID, myConnection)
            cmd.CommandTimeout = cmd.Connection.ConnectionTimeout
            If OpenConn() Then
                cmd.Transaction = LockTrans
            End If
            Try
                Dim OBJ As Object = cmd.ExecuteScalar
                ' COUNT always returns a row, so this 0 branch only guards against an unexpected
                ' empty result.
                If OBJ Is Nothing OrElse OBJ Is DBNull.Value Then
                    Return 0
                Else
                    Return CInt(OBJ)
                End If
            Finally
                CloseConn()
            End Try
        End Using
    End Function
    ''' <summary>
    ''' Returns one line per matching warehouse document, each ending in vbCr. Each line holds the
    ''' document number, a fixed label and the warehouse ID. For example, Number 12 in warehouse 3
    ''' gives "12-(", the label, " 3)". No match returns an empty string.
    ''' </summary>
    Public Function FindWareInForm(ByVal FormID As Long, ByVal FromForm As Integer, ByVal InOrOut As AccTools.AccTypes.WarehouseType) As String
        ' STR pads numbers on the left, so LTRIM is applied to both the number and the warehouse
        ' ID.
        Using cmd As New SqlCommand("SELECT Ltrim(Str(Number))+N'-(انبار '+ltrim(Str(WarehouseID))+')' FROM AccWarehouse WITH(NOLOCK) WHERE InOROut=" & InOrOut & " and FromForm=" & FromForm & " AND FormID=" & FormID, myConnection)
            cmd.CommandTimeout = cmd.Connection.ConnectionTimeout
            If OpenConn() Then
                cmd.Transaction = LockTrans
            End If
            Try
                Dim StrReturn As String = ""
                Dim Reader As SqlDataReader = cmd.ExecuteReader
                While Reader.Read
                    StrReturn &= Reader(0).ToString & vbCr
                End While
                Reader.Close()
                Return StrReturn
            Finally
                CloseConn()
            End Try
        End Using
    End Function
    ''' <summary>
    ''' Lists warehouse documents whose total price is still not fully covered by cash entries, lets
    ''' the user pick one, and copies the choice into the ByRef arguments. RemValue is an input as
    ''' well as an output: on entry it is the minimum remainder a row must have.
    ''' </summary>
    Public Function FindForCash(ByVal InOutType As Integer, ByVal PersonRow As AccWinData.dsAccounts.AccListRow, ByRef ForType As Integer, ByRef ForID As Long, ByRef Num As Integer, ByRef Warehouse As Integer, ByRef RemValue As Decimal) As Boolean
        Using cmd As New SqlClient.SqlCommand("", myConnection)
            cmd.CommandTimeout = cmd.Connection.ConnectionTimeout
            If OpenConn() Then
                cmd.Transaction = LockTrans
            End If
            Try
                ' Ware totals AccWarehouseDetails.TotalPrice for each warehouse document. Cash
                ' adds up the cash values parsed from FormData in items starting with "Cash" plus
                ' InOutType, keeping only ForType 1 and positive ForID. Remainder is total minus
                ' cash. For example, a total of 1,000,000 with 400,000 paid leaves 600,000, which
                ' is listed when RemValue is at most 600,000. Documents with a zero total or
                ' nothing left to pay are excluded.
                cmd.CommandText = "Select distinct  Ware.InOROut, Ware.Number, Ware.Date, Ware.WarehouseID ,  Detail.* from " & _
                                " (select Ware.ForID, Ware.TotalPrice, ISNULL(Cash.CashValue,0) as CashValue, Ware.TotalPrice-isnull(Cash.CashValue,0) as Remainder from " & _
                                "	(select WarehouseID as ForID, sum(TotalPrice) as TotalPrice from AccWarehouseDetails WITH(NOLOCK) group by WarehouseID) as Ware " & _
                                "	left outer join	(Select ForID, SUM(CashValue) as CashValue from( " & _
                                "		select dbo.ForIDOfCashInFormdata(FormData) as ForID, dbo.ValueOfCashInFormdata(FormData) as CashValue,dbo.ForTypeOfCashInFormdata(FormData) as ForType " & _
                                "			from AccDocItem  WITH(NOLOCK) where FormData like 'Cash" & InOutType & "%') cash where ForID>0 AND ForType=1 group by ForID) as Cash " & _
                                "	on Cash.ForID = Ware.ForID	where TotalPrice>0 and (Ware.TotalPrice-isnull(Cash.CashValue,0)) >0 ) Detail	left outer join	dbo.AccWarehouse as Ware " & _
                                "on Detail.ForID=Ware.id" & _
                                " WHERE Detail.Remainder >=" & RemValue

                ' When a person row is given, results are limited to documents whose four person
                ' account levels match it exactly.
                If Not PersonRow Is Nothing Then
                    cmd.CommandText &= " AND PersonTotalID =" & PersonRow.TotalID
                    cmd.CommandText &= " AND PersonControlID =" & PersonRow.ControlID
                    cmd.CommandText &= " AND PersonDetailID1 =" & PersonRow.DetailID1
                    cmd.CommandText &= " AND PersonDetailID2 =" & PersonRow.DetailID2
                End If
                Dim Reader As SqlDataReader
                Reader = cmd.ExecuteReader
                Dim intInOrOut As Integer
                Dim intWareNum As Integer

                Dim dtpDate As Date
                Dim dtpPersianDate As PersianDate
                Dim intWarehouse As Integer
                Dim longTotalID As Long
                Dim TotalPrice As Decimal
                Dim CashValue As Decimal
                Dim Remainder As Decimal
                Dim RowNum As Integer = 0
                Dim FormName As String
                Dim Cheques As New ChequeForSelect
                While Reader.Read
                    ' Rows with a document number that is not positive are left out of the picker.
                    If Reader(1) > 0 Then
                        RowNum += 1
                        intInOrOut = IIf(Reader.IsDBNull(0), 0, Reader(0))
                        intWareNum = IIf(Reader.IsDBNull(1), 0, Reader(1))
                        ' A missing date is shown as today.
                        dtpDate = IIf(Reader.IsDBNull(2), Now.Date, Reader(2))
                        intWarehouse = IIf(Reader.IsDBNull(3), 0, Reader(3))
                        ' Column 4 is Detail.ForID, the warehouse document ID, despite the
                        ' variable's name. It is passed to the dialog as text.
                        longTotalID = IIf(Reader.IsDBNull(4), 0, Reader(4))
                        TotalPrice = IIf(Reader.IsDBNull(5), 0, Reader(5))
                        CashValue = IIf(Reader.IsDBNull(6), 0, Reader(6))
                        Remainder = IIf(Reader.IsDBNull(7), 0, Reader(7))
                        dtpPersianDate = New PersianDate(dtpDate)
                        ' One of two fixed labels is chosen: one for InOROut 0, the other for
                        ' every other value.
                        FormName = IIf(intInOrOut = 0, "رسید", "اول دوره")
                        ' The date is formatted with the company's Persian-date settings. The
                        ' incoming ForType is stored on every row.
                        Cheques.dsoTemp.ForChequeSelect.AddForChequeSelectRow(FormName, intWareNum, dtpPersianDate.Value(AppConfig.Company.TarikhShamsi, False, Not AppConfig.Company.TarikhBaGharn, "/"), intWarehouse, TotalPrice, CStr(CashValue), CDbl(Remainder), CStr(longTotalID), ForType)
                    End If
                End While
                Reader.Close()
                ' CloseConn runs only after this modal dialog closes. Until then the reader is
                ' closed but the connection stays in use.
                If Cheques.ShowDialog() <> DialogResult.Cancel Then
                    Num = Cheques.Number
                    RemValue = Cheques.Remainder
                    ForID = Cheques.ForID
                    ForType = Cheques.ForType
                    Warehouse = Cheques.Warehouse
                    Cheques.Dispose()
                    Reader.Close()
                    Return True
                Else
                    Cheques.Dispose()
                    ForType = 1
                    ForID = Nothing
                    intWareNum = Nothing
                    RemValue = Nothing
                    Return False
                End If
            Finally
                CloseConn()
            End Try

        End Using
    End Function

    ''' <summary>
    ''' Finds the first warehouse document, in ascending ID order, whose ID is at least ForID and
    ''' which already has some cash recorded but is not yet fully paid. It returns that document's
    ''' number, warehouse and remainder. For example, with ForID 50 and candidates 48, 52 and 60, it
    ''' picks 52. On False the ByRef arguments are left unchanged.
    ''' </summary>
    Public Function CashFindForInfo(ByVal InOutType As Integer, ByVal ForType As Integer, ByVal ForID As Long, ByRef Number As Integer, ByRef Warehouse As Integer, ByRef RemValue As Decimal) As Boolean
        Using cmd As New SqlClient.SqlCommand("", myConnection)
            cmd.CommandTimeout = cmd.Connection.ConnectionTimeout
            If OpenConn() Then
                cmd.Transaction = LockTrans
            End If
            Try
                ' Uses the same aggregation as FindForCash, with one extra condition:
                ' Cash.CashValue must not be null, so documents with no cash entries at all are
                ' dropped.
                cmd.CommandText = "Select distinct  Ware.InOROut, Ware.Number, Ware.Date, Ware.WarehouseID ,  Detail.* from " & _
                                " (select Ware.ForID, Ware.TotalPrice, ISNULL(Cash.CashValue,0) as CashValue, Ware.TotalPrice-isnull(Cash.CashValue,0) as Remainder from " & _
                                "	(select WarehouseID as ForID, sum(TotalPrice) as TotalPrice from AccWarehouseDetails WITH(NOLOCK) group by WarehouseID) as Ware " & _
                                "	left outer join	(Select ForID, SUM(CashValue) as CashValue from( " & _
                                "		select dbo.ForIDOfCashInFormdata(FormData) as ForID, dbo.ValueOfCashInFormdata(FormData) as CashValue,dbo.ForTypeOfCashInFormdata(FormData) as ForType " & _
                                "			from AccDocItem  WITH(NOLOCK) where FormData like 'Cash" & InOutType & "%') cash where ForID>0 AND ForType=1 group by ForID) as Cash " & _
                                "	on Cash.ForID = Ware.ForID	where TotalPrice>0 and not Cash.CashValue is null and (Ware.TotalPrice-isnull(Cash.CashValue,0)) >0 ) Detail left outer join	dbo.AccWarehouse as Ware " & _
                                "on Detail.ForID=Ware.id" & _
                                " where Detail.ForID >=" & ForID & " order by Detail.ForID"

                Dim Reader As SqlDataReader
                Reader = cmd.ExecuteReader

                ' Only the first row is read. The ORDER BY makes it the smallest qualifying ID.
                If Reader.Read Then
                    Number = IIf(Reader.IsDBNull(1), 0, Reader(1))
                    Warehouse = IIf(Reader.IsDBNull(3), 0, Reader(3))
                    RemValue = IIf(Reader.IsDBNull(7), 0, Reader(7))
                    Reader.Close()
                    Return True
                End If
                Reader.Close()
                Return False
            Finally
                CloseConn()
            End Try
        End Using
    End Function

    ''' <summary>
    ''' Works like FindForCash, but balances are reduced by Paya entries instead of cash entries.
    ''' RemValue is again both the minimum remainder on input and the chosen remainder on output.
    ''' </summary>
    Public Function FindForPaya(ByVal InOutType As Integer, ByVal PersonRow As AccWinData.dsAccounts.AccListRow, ByRef ForType As Integer, ByRef ForID As Long, ByRef Num As Integer, ByRef Warehouse As Integer, ByRef RemValue As Decimal) As Boolean
        Using cmd As New SqlClient.SqlCommand("", myConnection)
            cmd.CommandTimeout = cmd.Connection.ConnectionTimeout
            If OpenConn() Then
                cmd.Transaction = LockTrans
            End If
            Try
                ' Items count toward the paid amount when their FormData starts with "Paya" plus
                ' InOutType. The Paya database functions parse the ID, value and type, and only
                ' ForType 1 with a positive ForID is summed.
                cmd.CommandText = "Select distinct  Ware.InOROut, Ware.Number, Ware.Date, Ware.WarehouseID ,  Detail.* from " & _
                                " (select Ware.ForID, Ware.TotalPrice, ISNULL(Paya.PayaValue,0) as PayaValue, Ware.TotalPrice-isnull(Paya.PayaValue,0) as Remainder from " & _
                                "	(select WarehouseID as ForID, sum(TotalPrice) as TotalPrice from AccWarehouseDetails WITH(NOLOCK) group by WarehouseID) as Ware " & _
                                "	left outer join	(Select ForID, SUM(PayaValue) as PayaValue from( " & _
                                "		select dbo.ForIDOfPayaInFormdata(FormData) as ForID, dbo.ValueOfPayaInFormdata(FormData) as PayaValue,dbo.ForTypeOfPayaInFormdata(FormData) as ForType " & _
                                "			from AccDocItem  WITH(NOLOCK) where FormData like 'Paya" & InOutType & "%') Paya where ForID>0 AND ForType=1 group by ForID) as Paya " & _
                                "	on Paya.ForID = Ware.ForID	where TotalPrice>0 and (Ware.TotalPrice-isnull(Paya.PayaValue,0)) >0 ) Detail	left outer join	dbo.AccWarehouse as Ware " & _
                                "on Detail.ForID=Ware.id" & _
                                " WHERE Detail.Remainder >=" & RemValue

                If Not PersonRow Is Nothing Then
                    cmd.CommandText &= " AND PersonTotalID =" & PersonRow.TotalID
                    cmd.CommandText &= " AND PersonControlID =" & PersonRow.ControlID
                    cmd.CommandText &= " AND PersonDetailID1 =" & PersonRow.DetailID1
                    cmd.CommandText &= " AND PersonDetailID2 =" & PersonRow.DetailID2
                End If
                Dim Reader As SqlDataReader
                Reader = cmd.ExecuteReader
                Dim intInOrOut As Integer
                Dim intWareNum As Integer

                Dim dtpDate As Date
                Dim dtpPersianDate As PersianDate
                Dim intWarehouse As Integer
                Dim longTotalID As Long
                Dim TotalPrice As Decimal
                Dim PayaValue As Decimal
                Dim Remainder As Decimal
                Dim RowNum As Integer = 0
                Dim FormName As String
                Dim Cheques As New ChequeForSelect
                While Reader.Read
                    ' As in FindForCash, only rows with a positive document number reach the
                    ' dialog. Column 6 holds the summed Paya value.
                    If Reader(1) > 0 Then
                        RowNum += 1
                        intInOrOut = IIf(Reader.IsDBNull(0), 0, Reader(0))
                        intWareNum = IIf(Reader.IsDBNull(1), 0, Reader(1))
                        dtpDate = IIf(Reader.IsDBNull(2), Now.Date, Reader(2))
                        intWarehouse = IIf(Reader.IsDBNull(3), 0, Reader(3))
                        longTotalID = IIf(Reader.IsDBNull(4), 0, Reader(4))
                        TotalPrice = IIf(Reader.IsDBNull(5), 0, Reader(5))
                        PayaValue = IIf(Reader.IsDBNull(6), 0, Reader(6))
                        Remainder = IIf(Reader.IsDBNull(7), 0, Reader(7))
                        dtpPersianDate = New PersianDate(dtpDate)
                        FormName = IIf(intInOrOut = 0, "رسید", "اول دوره")
                        Cheques.dsoTemp.ForChequeSelect.AddForChequeSelectRow(FormName, intWareNum, dtpPersianDate.Value(AppConfig.Company.TarikhShamsi, False, Not AppConfig.Company.TarikhBaGharn, "/"), intWarehouse, TotalPrice, CStr(PayaValue), CDbl(Remainder), CStr(longTotalID), ForType)
                    End If
                End While
                Reader.Close()
                If Cheques.ShowDialog() <> DialogResult.Cancel Then
                    Num = Cheques.Number
                    RemValue = Cheques.Remainder
                    ForID = Cheques.ForID
                    ForType = Cheques.ForType
                    Warehouse = Cheques.Warehouse
                    Cheques.Dispose()
                    Reader.Close()
                    Return True
                Else
                    Cheques.Dispose()
                    ForType = 1
                    ForID = Nothing
                    intWareNum = Nothing
                    RemValue = Nothing
                    Return False
                End If
            Finally
                CloseConn()
            End Try

        End Using
    End Function

    ''' <summary>
    ''' Works like CashFindForInfo using Paya entries. It returns the first document with an ID at
    ''' least ForID that has some Paya value and a positive remainder.
    ''' </summary>
    Public Function PayaFindForInfo(ByVal InOutType As Integer, ByVal ForType As Integer, ByVal ForID As Long, ByRef Number As Integer, ByRef Warehouse As Integer, ByRef RemValue As Decimal) As Boolean
        Using cmd As New SqlClient.SqlCommand("", myConnection)
            cmd.CommandTimeout = cmd.Connection.ConnectionTimeout
            If OpenConn() Then
                cmd.Transaction = LockTrans
            End If
            Try
                ' The "not Paya.PayaValue is null" condition limits results to documents that
                ' already have at least one matching Paya entry.
                cmd.CommandText = "Select distinct  Ware.InOROut, Ware.Number, Ware.Date, Ware.WarehouseID ,  Detail.* from " & _
                                " (select Ware.ForID, Ware.TotalPrice, ISNULL(Paya.PayaValue,0) as PayaValue, Ware.TotalPrice-isnull(Paya.PayaValue,0) as Remainder from " & _
                                "	(select WarehouseID as ForID, sum(TotalPrice) as TotalPrice from AccWarehouseDetails WITH(NOLOCK) group by WarehouseID) as Ware " & _
                                "	left outer join	(Select ForID, SUM(PayaValue) as PayaValue from( " & _
                                "		select dbo.ForIDOfPayaInFormdata(FormData) as ForID, dbo.ValueOfPayaInFormdata(FormData) as PayaValue,dbo.ForTypeOfPayaInFormdata(FormData) as ForType " & _
                                "			from AccDocItem  WITH(NOLOCK) where FormData like 'Paya" & InOutType & "%') Paya where ForID>0 AND ForType=1 group by ForID) as Paya " & _
                                "	on Paya.ForID = Ware.ForID	where TotalPrice>0 and not Paya.PayaValue is null and (Ware.TotalPrice-isnull(Paya.PayaValue,0)) >0 ) Detail left outer join	dbo.AccWarehouse as Ware " & _
                                "on Detail.ForID=Ware.id" & _
                                " where Detail.ForID >=" & ForID & " order by Detail.ForID"

                Dim Reader As SqlDataReader
                Reader = cmd.ExecuteReader

                ' When no row qualifies, False is returned and Number, Warehouse and RemValue keep
                ' the caller's values.
                If Reader.Read Then
                    Number = IIf(Reader.IsDBNull(1), 0, Reader(1))
                    Warehouse = IIf(Reader.IsDBNull(3), 0, Reader(3))
                    RemValue = IIf(Reader.IsDBNull(7), 0, Reader(7))
                    Reader.Close()
                    Return True
                End If
                Reader.Close()
                Return False
            Finally
                CloseConn()
            End Try
        End Using
    End Function

End Class
