Imports System.Data.SqlClient
Imports AccWin.AccTools

<CLSCompliant(True)>
Partial Public Class Document
    Implements IDisposable

    ''' <summary>
    ''' Display names looked up by RelationTableName through a relation type code. The 24 entries
    ''' are indexed from 0: position 0 and the last four positions are empty strings, and positions
    ''' 1 to 19 hold the names.
    ''' </summary>
    Private Shared RelationTableNames() As String = New String() {"", "سفارشات", "خودرو سفارشات", "دریافت چک", "وصول چک دریافتی", "عودت چک دریافتی", "پرداخت چک", "وصول چک پرداختی", "عودت چک پرداختی", "رسید/حواله انبار", "رسید/حواله انبار - تفصیلی", "چک با فرمت قدیم", "صورتحساب فروش", "صورتحساب فروش - تفصیلی", "دستگاه پوز", "دستگاه پوز = تفصیلی", "تخفیف انبار", "هزینه حمل انبار", "مرغ زنده", "دریافت/پرداخت نقدی", "", "", "", ""}

#If False Then
    ''' <summary>
    ''' The enum's 20 members take the values 0 to 19. These are the same positions that hold
    ''' entries in RelationTableNames, so a value returned by FindRelatedObject can be passed to
    ''' RelationTableName as an index.
    ''' </summary>
    Public Enum RelatedObjectType
        None
        SellOrder
        CarAndSellOrder
        CheckReceive
        CheckReceiveConfirm
        CheckReceiveReturn
        CheckPay
        CheckPayConflict
        CheckPayReturn
        StoreReceiveAndBill
        StoreReceiveAndBillDetail
        CheckD
        SellBill
        SellBillDetail
        POS
        POSDetail
        StoreBillDiscount
        StoreBillCarriage
        LiveHen
        CashExchange
    End Enum
#End If

#Region " Tables "

    ''' <summary>
    ''' Transaction attached to every command whose connection was already open when OpenConn ran.
    ''' It is supplied by the caller in the third constructor. When the connection is owned here,
    ''' Clear rolls it back.
    ''' </summary>
    Private LockTrans As SqlClient.SqlTransaction

    Const MyIsolation As IsolationLevel = IsolationLevel.ReadCommitted
    ''' <summary>
    ''' Connection used by every instance method. ExecuteProcedure is the exception: it is shared
    ''' and uses SharedData.MainConnection instead.
    ''' </summary>
    Private myConnection As SqlClient.SqlConnection

    ''' <summary>
    ''' True when a constructor fetched the connection itself through PublicValues.GetConnection,
    ''' false when the connection and transaction were handed in. Only an owner closes the
    ''' connection, rolls back LockTrans, or disposes the connection.
    ''' </summary>
    Private TransIsMyOwn As Boolean
    ''' <summary>
    ''' Written by each OpenConn call and read by the next CloseConn. It is True when the connection
    ''' was already open, which tells CloseConn to leave it open for whoever opened it.
    ''' </summary>
    Private ConnIsOpen As Boolean
    Protected disposed As Boolean = False
#End Region

#Region " Constant Values "
    Private Const LockStr As String = " "
#End Region

#Region " Functions "
#Region " Dispose "
    ''' <summary>
    ''' Standard dispose pattern. Clear runs first so any owned transaction is rolled back before
    ''' the owned connection is disposed. A borrowed connection is never disposed here. Repeated
    ''' calls do nothing, because disposed is set on the first pass.
    ''' </summary>
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        If Not disposed Then
            If disposing Then
                Clear()
                If TransIsMyOwn Then myConnection.Dispose()
            End If
        End If
        disposed = True
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub

    ''' <summary>
    ''' Only acts when this instance owns its connection; a borrowed transaction and connection are
    ''' left untouched. A pending LockTrans is rolled back, never committed.
    ''' </summary>
    Public Sub Clear()
        SecLog.SaveLog("Clear Document")
        If TransIsMyOwn Then
            If LockTrans IsNot Nothing Then
                ' Errors from Rollback or Dispose are swallowed, so the field reset and the
                ' connection close below still run.
                Try
                    LockTrans.Rollback()
                    LockTrans.Dispose()
                Catch ex As Exception
                End Try
                LockTrans = Nothing
            End If
            ' Only an open connection is closed, so calling Clear twice, or before any query, does
            ' not fail.
            If myConnection.State = ConnectionState.Open Then myConnection.Close()
            SecLog.SaveLog("Document Cleared")
        End If
    End Sub
#End Region

#Region " Initialize "
    Sub New()
        myConnection = PublicValues.GetConnection(240)
        TransIsMyOwn = True
    End Sub

    Sub New(ByVal DataBaseName As String)
        myConnection = PublicValues.GetConnection(DataBaseName, 240)
        TransIsMyOwn = True
    End Sub

    ''' <summary>
    ''' Borrowing constructor: the caller keeps ownership of both objects. Queries made through this
    ''' instance run inside the caller's transaction whenever the connection is already open.
    ''' </summary>
    Sub New(ByVal Trans As SqlClient.SqlTransaction, ByVal Conn As SqlClient.SqlConnection)
        SecLog.SaveLog("New Document (With Trans and Conn)")
        LockTrans = Trans
        myConnection = Conn
        TransIsMyOwn = False
    End Sub

    Public ReadOnly Property Connection() As SqlClient.SqlConnection
        Get
            Return myConnection
        End Get
    End Property

    ''' <summary>
    ''' Returns Nothing unless a transaction was passed in or assigned to LockTrans.
    ''' </summary>
    Public ReadOnly Property Transaction() As SqlClient.SqlTransaction
        Get
            Return LockTrans
        End Get
    End Property
#End Region

#Region " Private Methods "
    ''' <summary>
    ''' Returns True and leaves the connection alone when it is already open. Otherwise it opens the
    ''' connection and returns False. Callers attach LockTrans only on True, because a connection
    ''' opened just now has no transaction running on it.
    ''' </summary>
    Private Function OpenConn() As Boolean
        SecLog.SaveLog("OpenConn Connection.State=" + myConnection.State.ToString)
        If myConnection.State = ConnectionState.Open Then
            ConnIsOpen = True
            Return True
        End If
        ConnIsOpen = False
        myConnection.Open()
        Return False
    End Function

    ''' <summary>
    ''' Closes only a connection that the matching OpenConn opened, so an already-open caller
    ''' connection survives. This depends on no other OpenConn call overwriting ConnIsOpen in
    ''' between.
    ''' </summary>
    Private Sub CloseConn()
        SecLog.SaveLog("Document CloseConn Connection.State=" + myConnection.State.ToString)
        If ConnIsOpen Then Exit Sub
        If myConnection.State = ConnectionState.Open Then myConnection.Close()
    End Sub


#End Region

#Region " Public Methods "

#Region " Set Values "

    ''' <summary>
    ''' Writes IsPermanent=0 on headers whose Flags is positive and whose Number lies in the
    ''' inclusive range DocFrom to DocTo. It returns the number of rows changed. When DocFrom is
    ''' greater than DocTo, BETWEEN matches nothing and the result is 0.
    ''' </summary>
    Public Function SetPermanentFlag(ByVal DocFrom As Integer, ByVal DocTo As Integer) As Integer
        SecLog.SaveLog("Document SetPermanentFlag: Docs:" & DocFrom & "-" & DocTo)
        Using myCommand As New SqlCommand("UPDATE AccDocHeader set IsPermanent=0 where Flags > 0 AND Number BETWEEN " & DocFrom & " AND " & DocTo, myConnection)
            ' The command's time limit is taken from the connection's connect timeout, in seconds,
            ' instead of the SqlCommand default.
            myCommand.CommandTimeout = myCommand.Connection.ConnectionTimeout
            If OpenConn() Then myCommand.Transaction = LockTrans
            Try
                Return myCommand.ExecuteNonQuery
            Finally
                CloseConn()
                SecLog.SaveLog("Document SetPermanentFlag")
            End Try
        End Using
    End Function

    ''' <summary>
    ''' The opposite of SetPermanentFlag over the same filter: it writes IsPermanent=1 and returns
    ''' the count of affected headers.
    ''' </summary>
    Public Function ClearPermanentFlag(ByVal DocFrom As Integer, ByVal DocTo As Integer) As Integer
        SecLog.SaveLog("Document SetPermanentFlag: Docs:" & DocFrom & "-" & DocTo)
        Using myCommand As New SqlCommand("UPDATE AccDocHeader set IsPermanent=1 where Flags > 0 AND Number BETWEEN " & DocFrom & " AND " & DocTo, myConnection)
            myCommand.CommandTimeout = myCommand.Connection.ConnectionTimeout
            If OpenConn() Then myCommand.Transaction = LockTrans
            Try
                Return myCommand.ExecuteNonQuery
            Finally
                CloseConn()
                SecLog.SaveLog("Document SetPermanentFlag")
            End Try
        End Using
    End Function

    ''' <summary>
    ''' ItemIDs is inserted straight after IN, so it must already be a parenthesised SQL list such
    ''' as (5,9). Confirmed is written as a number into every listed AccDocItem row.
    ''' </summary>
    Public Function SetConfirmed(ByVal ItemIDs As String, ByVal Confirmed As Long) As Integer
        Using myCommand As New SqlCommand("UPDATE AccDocItem set Confirmed=" & Confirmed & " where ID in " & ItemIDs, myConnection)
            myCommand.CommandTimeout = myCommand.Connection.ConnectionTimeout
            If OpenConn() Then myCommand.Transaction = LockTrans
            Try
                Return myCommand.ExecuteNonQuery
            Finally
                CloseConn()
            End Try
        End Using
    End Function

    ''' <summary>
    ''' Loads one row per header with ID above zero, highest Number first, into the caller's table.
    ''' OverwriteChanges replaces rows that match on primary key instead of adding duplicates. The
    ''' IsPermanent column comes back inverted: a stored 0 reads as 1.
    ''' </summary>
    Public Sub FillNumberAndDateBrief(ByRef dt As AccWinData.dsReports.NumberDateDataTable)
        SecLog.SaveLog("Document FillNumberAndDate")
        ' WITH(NOLOCK) reads without taking shared locks, so uncommitted changes from other
        ' sessions can appear in the list.
        Using myCommand As New SqlCommand("Select AccDocHeader.Number, AccDocHeader.DocDate as LatDate, dbo.FARSI_DATE2(AccDocHeader.DocDate) as PerDate, AccDocHeader.Description as Description, 1-IsPermanent as IsPermanent from AccDocHeader " +
        "WITH(NOLOCK) " +
        "where AccDocHeader.ID > 0 " +
        "Order by Number DESC", myConnection)
            myCommand.CommandTimeout = myCommand.Connection.ConnectionTimeout
            If OpenConn() Then myCommand.Transaction = LockTrans
            Try
                dt.Load(myCommand.ExecuteReader, LoadOption.OverwriteChanges)
            Finally
                CloseConn()
            End Try
        End Using
        SecLog.SaveLog("Document FillNumberAndDate")
    End Sub

    ''' <summary>
    ''' Like FillNumberAndDateBrief, but each header also gets its item count, its debit total, and
    ''' its debit minus credit. For items (debit 100, credit 0) and (debit 0, credit 100), it gives
    ''' Items 2, DebitSum 100 and RemDebit 0.
    ''' </summary>
    Public Sub FillNumberAndDate(ByRef dt As AccWinData.dsReports.NumberDateDataTable)
        SecLog.SaveLog("Document FillNumberAndDate")
        ' The left outer join keeps headers that have no items. For those, COUNT gives 0 and both
        ' SUMs give NULL. Every non-aggregated column in the select list is also listed in GROUP
        ' BY.
        Using myCommand As New SqlCommand("Select AccDocHeader.Number, AccDocHeader.DocDate as LatDate, dbo.FARSI_DATE2(AccDocHeader.DocDate) as PerDate, AccDocHeader.Description as Description, COUNT(Item.ID) as Items, SUM(Item.Debit) as DebitSum, SUM(Item.debit-Item.Credit) as RemDebit, 1-IsPermanent as IsPermanent " +
        "from AccDocHeader " +
        "WITH(NOLOCK) " +
        "left outer join AccDocItem as Item " +
        "WITH(NOLOCK) " +
        "on AccDocHeader .id=item.HeaderID where AccDocHeader.ID > 0 " +
        "group by AccDocHeader.Number, AccDocHeader.DocDate, AccDocHeader.IsPermanent, AccDocHeader.Description " +
        "Order by Number DESC", myConnection)
            myCommand.CommandTimeout = myCommand.Connection.ConnectionTimeout
            If OpenConn() Then myCommand.Transaction = LockTrans
            Try
                dt.Load(myCommand.ExecuteReader, LoadOption.OverwriteChanges)
            Finally
                CloseConn()
            End Try
        End Using
        SecLog.SaveLog("Document FillNumberAndDate")
    End Sub

#End Region

#Region " Edit Items "
    Public Shared Function ExecuteProcedure(ByVal ProcedureName As String, ByVal StartNumber As Integer, ByVal FromNumber As Integer, ByVal ToNumber As Integer) As Integer
        SecLog.SaveLog("Document Shared ExecuteProcedure ProcedureName=" & ProcedureName)
        Using myCommand As New SqlCommand(ProcedureName, SharedData.MainConnection)
            Dim OpenedHere As Boolean = False
            ' Only a closed connection is opened here, and OpenedHere makes sure the finally block
            ' closes only what this call opened.
            If SharedData.MainConnection.State = ConnectionState.Closed Then
                SharedData.MainConnection.Open()
                OpenedHere = True
            End If
            Try
                myCommand.CommandType = CommandType.StoredProcedure

                myCommand.Parameters.Add("@StartNumber", SqlDbType.Int)
                myCommand.Parameters("@StartNumber").Value = StartNumber

                myCommand.Parameters.Add("@FromNumber", SqlDbType.Int)
                myCommand.Parameters("@FromNumber").Value = FromNumber

                myCommand.Parameters.Add("@ToNumber", SqlDbType.Int)
                myCommand.Parameters("@ToNumber").Value = ToNumber

                Return CInt(myCommand.ExecuteScalar)
            Finally
                If OpenedHere Then SharedData.MainConnection.Close()
            End Try
        End Using
    End Function

    ''' <summary>
    ''' Passes the three numbers unchanged to the ReorderSellFactorNumbers procedure and returns its
    ''' scalar result.
    ''' </summary>
    Public Function RearrangeSellFactorNumbers(ByVal StartNumber As Integer, ByVal FromNumber As Integer, ByVal ToNumber As Integer) As Integer
        SecLog.SaveLog("Document RearrangeSellFactorNumbers")
        Return ExecuteProcedure("ReorderSellFactorNumbers", StartNumber, FromNumber, ToNumber)
    End Function

    ''' <summary>
    ''' Copies each sell factor's ID into its Number. Rows that already match are skipped, so the
    ''' return value counts only the changed rows, and a second run returns 0.
    ''' </summary>
    Public Function SellFactorSetNumberAsID() As Integer
        SecLog.SaveLog("Document SellFactorSetNumberAsID")
        Using myCommand As New SqlCommand("UPDATE AccSellFactor SET Number=ID where Number<>ID", myConnection)
            myCommand.CommandTimeout = myCommand.Connection.ConnectionTimeout
            If OpenConn() Then myCommand.Transaction = LockTrans
            Try
                Return myCommand.ExecuteNonQuery

            Finally
                CloseConn()
            End Try
        End Using
    End Function

    ''' <summary>
    ''' Passes StartNumber, FromNumber and ToNumber to ReorderDocumentNumbers and returns its scalar
    ''' result. SetUserNumberAsNumber does not take part.
    ''' </summary>
    Public Function RearrangeDocNumbers(ByVal StartNumber As Integer, ByVal FromNumber As Integer, ByVal ToNumber As Integer, ByVal SetUserNumberAsNumber As Boolean) As Integer
        SecLog.SaveLog("Document RearrangeDocNumbers")
        Return ExecuteProcedure("ReorderDocumentNumbers", StartNumber, FromNumber, ToNumber)
    End Function

#End Region

#Region " Select Items "

    ''' <summary>
    ''' The UnBalancedDocs procedure returns the count as the first column of its first result row.
    ''' A missing row or a NULL gives 0.
    ''' </summary>
    Public Function GetUnBalancedCount() As Integer
        Using myCommand As New SqlCommand("UnBalancedDocs", myConnection)
            myCommand.CommandTimeout = myCommand.Connection.ConnectionTimeout
            myCommand.CommandType = CommandType.StoredProcedure
            If OpenConn() Then myCommand.Transaction = LockTrans
            Try
                Dim myID As Object = myCommand.ExecuteScalar
                If myID Is Nothing OrElse myID Is DBNull.Value Then Return 0
                Return myID

            Finally
                CloseConn()
            End Try
        End Using
    End Function

    ''' <summary>
    ''' Reads the count from the first result set of UnBalancedDocs. If the count is positive, it
    ''' collects the 64-bit values of the second result set into an IN list, which is then matched
    ''' against header Number. It returns Nothing when the count is 0 or there is no second result
    ''' set.
    ''' </summary>
    Public Function GetUnBalancedDocs() As AccWinData.dsDoc.AccDocHeaderRow()
        Using myCommand As New SqlCommand("UnBalancedDocs", myConnection)
            myCommand.CommandTimeout = myCommand.Connection.ConnectionTimeout
            ' Seeding the list with -1 keeps it a valid non-empty SQL list. For the values 12 and
            ' 15 it becomes (-1,12,15).
            Dim HeaderIDs As String = "(-1"
            myCommand.CommandType = CommandType.StoredProcedure
            If OpenConn() Then myCommand.Transaction = LockTrans
            Try
                Dim ReadData As SqlDataReader = myCommand.ExecuteReader
                If ReadData.Read AndAlso
                    ReadData.GetInt32(0) > 0 AndAlso
                    ReadData.NextResult Then
                    While ReadData.Read
                        HeaderIDs = HeaderIDs & "," & ReadData.GetInt64(0)
                    End While
                    HeaderIDs = HeaderIDs & ")"

                    ' The reader and connection are released before [Select] runs, because a
                    ' connection carries only one open reader at a time. The second CloseConn in
                    ' the finally block then finds nothing left to close.
                    ReadData.Close()
                    CloseConn()
                    Return [Select](" Number IN " & HeaderIDs)
                End If
                Return Nothing

            Finally
                CloseConn()
            End Try
        End Using
    End Function

    ''' <summary>
    ''' Takes only the first value of the second UnBalancedDocs result set, treats it as a document
    ''' number, and converts it through GetIDByNumber. It returns 0 when the count is not positive
    ''' or no row follows.
    ''' </summary>
    Public Function GetFirstUnBalancedID() As Long
        Using myCommand As New SqlCommand("UnBalancedDocs", myConnection)
            myCommand.CommandTimeout = myCommand.Connection.ConnectionTimeout
            myCommand.CommandType = CommandType.StoredProcedure
            If OpenConn() Then myCommand.Transaction = LockTrans
            Try
                Dim ReadData As SqlDataReader = myCommand.ExecuteReader
                If ReadData.Read AndAlso
                    ReadData.GetInt32(0) > 0 AndAlso
                    ReadData.NextResult Then
                    ' The loop body returns on its first pass, so at most one row is read.
                    While ReadData.Read
                        Dim RetVal As Long = ReadData.GetInt64(0)
                        ReadData.Close()
                        Return GetIDByNumber(RetVal)
                    End While
                End If
                Return 0

            Finally
                CloseConn()
            End Try
        End Using
    End Function

    ''' <summary>
    ''' Counts headers carrying exactly this Number. A result above 1 means the number is
    ''' duplicated, and 0 means it is free.
    ''' </summary>
    Public Function GetCount(ByVal DocNumber As Long) As Integer
        Using myCommand As New SqlCommand("SELECT Count(*) FROM AccDocHeader WITH(NOLOCK) Where Number=" & DocNumber, myConnection)
            myCommand.CommandTimeout = myCommand.Connection.ConnectionTimeout
            If OpenConn() Then myCommand.Transaction = LockTrans
            Try
                Dim myID As Object = myCommand.ExecuteScalar
                If myID Is Nothing OrElse myID Is DBNull.Value Then Return 0
                Return myID

            Finally
                CloseConn()
            End Try
        End Using
    End Function

    ''' <summary>
    ''' Filter is raw SQL joined with AND. For example, IsPermanent=1 gives ... Where ID&lt;&gt;0
    ''' AND IsPermanent=1. A blank or all-space filter counts every header except ID 0.
    ''' </summary>
    Public Function GetCount(Optional ByVal Filter As String = "") As Integer
        SecLog.SaveLog("Document GetCount Filter=" & Filter)
        Using myCommand As New SqlCommand("SELECT Count(*) FROM AccDocHeader WITH(NOLOCK) Where ID<>0", myConnection)
            myCommand.CommandTimeout = myCommand.Connection.ConnectionTimeout
            If Filter.Trim <> "" Then myCommand.CommandText += " AND " & Filter
            If OpenConn() Then myCommand.Transaction = LockTrans
            Try
                Dim myID As Object = myCommand.ExecuteScalar
                If myID Is Nothing OrElse myID Is DBNull.Value Then
                    SecLog.SaveLog("Document GetCount Result=0")
                    Return 0
                End If
                SecLog.SaveLog("Document GetCount Result=" & myID)
                Return myID

            Finally
                CloseConn()
            End Try
        End Using
    End Function

    Public Shared ReadOnly Property RelationTableName(ByVal i As Integer) As String
        Get
            ' An index below 0 or past the end falls back to the last array entry instead of
            ' throwing. For example, -1 and 24 both read position 23.
            If i < 0 OrElse i >= RelationTableNames.Length Then i = RelationTableNames.Length - 1
            Return RelationTableNames(i)
        End Get
    End Property

    Public Function FindRelatedObject(ByVal ItemID As Long, ByRef ObjectID As Long) As RelatedObjectType
        SecLog.SaveLog("Document FindRelatedObject ItemID=" & ItemID)
        Using myCommand As New SqlClient.SqlCommand("", myConnection)
            myCommand.CommandTimeout = myCommand.Connection.ConnectionTimeout
            If OpenConn() Then myCommand.Transaction = LockTrans
            Try
                myCommand.CommandText = "FindRelatedObject"
                myCommand.CommandType = CommandType.StoredProcedure

                myCommand.Parameters.Add("@ItemID", SqlDbType.BigInt)
                myCommand.Parameters("@ItemID").Value = ItemID

                myCommand.Parameters.Add("@Result", SqlDbType.Int)
                myCommand.Parameters("@Result").Direction = ParameterDirection.Output

                myCommand.Parameters.Add("@ResultID", SqlDbType.BigInt)
                myCommand.Parameters("@ResultID").Direction = ParameterDirection.Output

                myCommand.ExecuteNonQuery()
                If myCommand.Parameters("@ResultID").Value Is DBNull.Value Then
                    ObjectID = 0
                Else
                    ObjectID = myCommand.Parameters("@ResultID").Value
                End If
                If myCommand.Parameters("@Result").Value Is DBNull.Value Then
                    Return RelatedObjectType.None
                End If
                Return CInt(myCommand.Parameters("@Result").Value)

            Finally
                CloseConn()
            End Try
        End Using
    End Function

    ''' <summary>
    ''' Each call loads into a fresh dataset and then looks the row up by primary key, so no rows
    ''' are cached between calls. It returns Nothing when no header has that ID.
    ''' </summary>
    Public Function FindByID(ByVal ID As Long) As AccWinData.dsDoc.AccDocHeaderRow
        SecLog.SaveLog("Document FindByID ID=" & ID)
        Dim ds As New AccWinData.dsDoc
        FindByID(ID, ds)
        If ds.AccDocHeader.Count > 0 Then
            SecLog.SaveLog("Document FindByID Sucess" & ID)
            Return ds.AccDocHeader.FindByID(ID)
        End If
        SecLog.SaveLog("Document FindByID Failed" & ID)
        Return Nothing
    End Function

    ''' <summary>
    ''' Returns the first loaded row, which is the header owning the given item. When the item ID
    ''' does not exist, the subquery is empty and the result is Nothing.
    ''' </summary>
    Public Function FindByItemID(ByVal ID As Long) As AccWinData.dsDoc.AccDocHeaderRow
        SecLog.SaveLog("Document FindByItemID ID=" & ID)
        Dim ds As New AccWinData.dsDoc
        FindByItemID(ID, ds)
        If ds.AccDocHeader.Count > 0 Then
            SecLog.SaveLog("Document FindByItemID Sucess" & ID)
            Return ds.AccDocHeader(0)
        End If
        SecLog.SaveLog("Document FindByItemID Failed" & ID)
        Return Nothing
    End Function

    ''' <summary>
    ''' Appends into the caller's dataset. Loading the same ID again overwrites the matching row
    ''' because of OverwriteChanges.
    ''' </summary>
    Public Sub FindByID(ByVal ID As Long, ByVal ds As AccWinData.dsDoc)
        Using myCommand As New SqlClient.SqlCommand("", myConnection)
            myCommand.CommandTimeout = myCommand.Connection.ConnectionTimeout
            If OpenConn() Then myCommand.Transaction = LockTrans
            Try
                myCommand.CommandText = "SELECT * FROM AccDocHeader WITH(NOLOCK) WHERE ID=" & ID
                ds.AccDocHeader.Load(myCommand.ExecuteReader, LoadOption.OverwriteChanges)

            Finally
                CloseConn()
            End Try
        End Using
    End Sub

    Public Sub FindByItemID(ByVal ID As Long, ByVal ds As AccWinData.dsDoc)
        Using myCommand As New SqlClient.SqlCommand("", myConnection)
            myCommand.CommandTimeout = myCommand.Connection.ConnectionTimeout
            If OpenConn() Then myCommand.Transaction = LockTrans
            Try
                myCommand.CommandText = "SELECT * FROM AccDocHeader WITH(NOLOCK) WHERE ID in (SELECT HeaderID FROM AccDocItem WITH(NOLOCK) WHERE ID=" & ID & ")"
                ds.AccDocHeader.Load(myCommand.ExecuteReader, LoadOption.OverwriteChanges)

            Finally
                CloseConn()
            End Try
        End Using
    End Sub

    ''' <summary>
    ''' Returns the last of the rows dated DocDate in the loaded table, or Nothing. Filter narrows
    ''' the query exactly as in the dataset overload.
    ''' </summary>
    Public Function FindByDate(ByVal DocDate As Date, Optional ByVal Filter As String = "") As AccWinData.dsDoc.AccDocHeaderRow
        Dim ds As New AccWinData.dsDoc
        FindByDate(DocDate, ds, Filter)
        Dim rows As AccWinData.dsDoc.AccDocHeaderRow() = ds.AccDocHeader.Select("DocDate='" & DocDate.ToString("yyyy/MM/dd") & "'")
        If rows.Length > 0 Then Return rows(rows.Length - 1)
        Return Nothing
    End Function


    ''' <summary>
    ''' Picks a document number for a date. BaseNumber wins if a header on that date already has it.
    ''' Otherwise the number of the last matching row is used, and with none it falls back to
    ''' GetLastNumber()+1. For a date holding 40 and 41, BaseNumber 41 gives 41 and BaseNumber 50
    ''' gives 41.
    ''' </summary>
    Public Function FindDocNumberByDate(ByVal DocDate As Date, ByVal BaseNumber As Long, Optional ByVal Filter As String = "") As Long
        Dim ds As New AccWinData.dsDoc
        FindByDate(DocDate, ds, Filter)
        Dim rows As AccWinData.dsDoc.AccDocHeaderRow() = ds.AccDocHeader.Select("DocDate='" & DocDate.ToString("yyyy/MM/dd") & "' AND Number=" & BaseNumber)
        If rows.Length > 0 Then Return BaseNumber
        rows = ds.AccDocHeader.Select("DocDate='" & DocDate.ToString("yyyy/MM/dd") & "'")
        If rows.Length > 0 Then Return rows(rows.Length - 1).Number
        Return GetLastNumber() + 1
    End Function

    Public Function FindByDate(ByVal DocDate As Date, ByVal ds As AccWinData.dsDoc, Optional ByVal Filter As String = "") As AccWinData.dsDoc.AccDocHeaderRow
        Using myCommand As New SqlClient.SqlCommand("", myConnection)
            myCommand.CommandTimeout = myCommand.Connection.ConnectionTimeout
            If OpenConn() Then myCommand.Transaction = LockTrans
            Try
                ' Style 111 reads the text as yyyy/mm/dd, matching the invariant-culture format
                ' used to build it, so the server parses the date independently of its language
                ' setting.
                myCommand.CommandText = String.Format("SELECT * FROM AccDocHeader WITH(NOLOCK) WHERE DocDate= Convert(datetime,'{0}', 111)", DocDate.ToString("yyyy/MM/dd", Globalization.CultureInfo.InvariantCulture))
                ' The filter is appended before ORDER BY so that the sort clause stays last.
                If Filter.Trim.Length > 0 Then myCommand.CommandText += " AND " & Filter
                myCommand.CommandText += " order by Number ASC"
                ds.AccDocHeader.Load(myCommand.ExecuteReader, LoadOption.OverwriteChanges)
                ' The caller's dataset may already hold rows from earlier loads, so this in-memory
                ' Select can also return rows that the query just run did not fetch.
                Dim rows As AccWinData.dsDoc.AccDocHeaderRow() = ds.AccDocHeader.Select(String.Format("DocDate='{0}'", DocDate.ToString("yyyy/MM/dd")))
                If rows.Length > 0 Then Return rows(rows.Length - 1)
                Return Nothing

            Finally
                CloseConn()
            End Try
        End Using
    End Function

    ''' <summary>
    ''' The dataset is newly created, so the first lookup runs against an empty table. The overload
    ''' that takes a dataset then loads the item, and a primary-key lookup returns it, or Nothing
    ''' when no row came back.
    ''' </summary>
    Public Function FindItemByID(ByVal ID As Long) As AccWinData.dsDoc.AccDocItemRow
        Dim ds As New AccWinData.dsDoc
        If ds.AccDocItem.FindByID(ID) IsNot Nothing Then Return ds.AccDocItem.FindByID(ID)
        FindItemByID(ID, ds)
        If ds.AccDocItem.Count > 0 Then
            SecLog.SaveLog("Document FindItemByID Sucess")
            Return ds.AccDocItem.FindByID(ID)
        End If
        SecLog.SaveLog("Document FindItemByID Failed")
        Return Nothing
    End Function
#End Region

#End Region

#End Region

End Class
