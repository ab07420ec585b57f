' Reads and writes warehouse forms: header rows in AccWarehouse and item lines in
' AccWarehouseDetails. It also computes stock remainders, price sums and net prices, and maps
' warehouse numbers to configured names. An instance either owns its connection or borrows a
' connection and transaction from the caller. Each instance query is bracketed by OpenConn and
' CloseConn, and Clear and Dispose roll back or close only what the instance owns. The shared
' queries use the connection they are given, or the shared main connection. Most of them open it
' only when it is closed and close it again only if they opened it.
Imports AccWin.AccTools
Imports System.Data.SqlClient
Imports AccWinData.dsAccounts
Imports AccWinData
Imports AccWin.AccTools.PublicValues
<CLSCompliant(True)> Partial Public Class Warehouse
    Implements IDisposable
    ''' <summary>
    ''' Set only by the borrowing constructor. Commands join this transaction only when OpenConn
    ''' finds the connection already open.
    ''' </summary>
    Private LockTrans As SqlTransaction
    Private myConnection As SqlConnection
    Private Const MyIsolation As IsolationLevel = IsolationLevel.ReadCommitted
    ''' <summary>
    ''' True for the parameterless constructor. Only then do Clear and Dispose roll back, close and
    ''' dispose anything.
    ''' </summary>
    Private TransIsMyOwn As Boolean
    ''' <summary>
    ''' Records whether the latest OpenConn found the connection already open. CloseConn reads it,
    ''' so OpenConn/CloseConn pairs must not interleave.
    ''' </summary>
    Private ConnIsOpen As Boolean

    ''' <summary>
    ''' Shared table of 21 text entries indexed from zero: the first 14 hold text and the last 7 are
    ''' empty.
    ''' </summary>
    Private Shared WareFormNames As String() = {"رسید انبار", "حواله انبار",
    "موجودی اول دوره", "برگشت از خرید", "برگشت از مصرف", "امانی ما نزد دیگران",
    "برگشت از امانی ما نزد دیگران", "امانی دیگران نزد ما", "برگشت از امانی دیگران نزد ما",
    "دریافت از تولید", "برگشت به تولید", "حواله فروش", "انتقال بین انبارها", "برگشت فروش", "", "", "", "",
    "", "", ""}
    ''' <summary>
    ''' Index 0 and any number at or past the configured array length never use a configured name.
    ''' Example: with five configured names, 4 returns the trimmed fifth entry, while 0 or 7 returns
    ''' the parenthesised fallback built from the number.
    ''' </summary>
    Public Shared ReadOnly Property WareNames(ByVal WareNum As Long) As String
        Get
            If WareNum > 0 And WareNum < SharedData.AppConfig.Warehouse.WareNames.Length Then
                Return SharedData.AppConfig.Warehouse.WareNames(WareNum).Trim
            Else
                Return "(انبار " & WareNum.ToString & ")"
            End If
        End Get
    End Property

    ''' <summary>
    ''' Returns the first index from 0 to MaxWarehouseCount whose trimmed configured name equals the
    ''' trimmed input. An entry still holding one of the three fallback forms of its own index also
    ''' matches whatever WareName is, so the scan stops there. A result of 0 means either no match
    ''' or a match at entry 0.
    ''' </summary>
    Public Shared ReadOnly Property WareNumber(ByVal WareName As String) As Long
        Get

            WareName = WareName.Trim
            For Num As Integer = 0 To SharedData.AppConfig.Warehouse.MaxWarehouseCount
                If SharedData.AppConfig.Warehouse.WareNames(Num).Trim = WareName Then
                    Return Num
                ElseIf SharedData.AppConfig.Warehouse.WareNames(Num).Trim = "(" & Num & ")" Then
                    Return Num
                ElseIf SharedData.AppConfig.Warehouse.WareNames(Num).Trim = "(انبار " & Num & ")" Then
                    Return Num
                ElseIf SharedData.AppConfig.Warehouse.WareNames(Num).Trim = Num.ToString Then
                    Return Num
                End If
            Next
            Return 0
        End Get
    End Property


    ''' <summary>
    ''' Set even when Dispose(False) runs, so a later Dispose(True) does nothing.
    ''' </summary>
    Protected disposed As Boolean = False
    ''' <summary>
    ''' Clear runs before the owned connection is disposed, so an uncommitted owned transaction is
    ''' rolled back first. A borrowed connection is never disposed here.
    ''' </summary>
    Protected Overridable Overloads Sub Dispose(ByVal disposing As Boolean)
        If Not Me.disposed Then
            If disposing Then
                Clear()
                If TransIsMyOwn Then myConnection.Dispose()

            End If

            ' Note that this is not thread safe.
        End If
        Me.disposed = True
    End Sub 'Dispose

    Public Overloads Sub Dispose() Implements IDisposable.Dispose
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub 'Dispose

    ''' <summary>
    ''' A SqlTransaction whose Connection is Nothing has already been committed or rolled back, so
    ''' only a live one is rolled back. Borrowed transactions and connections are left as they are.
    ''' </summary>
    Public Sub Clear()
        If TransIsMyOwn Then
            If (Not LockTrans Is Nothing) AndAlso Not (LockTrans.Connection Is Nothing) Then
                LockTrans.Rollback()
                LockTrans.Dispose()
                LockTrans = Nothing
            End If
            If myConnection.State = ConnectionState.Open Then myConnection.Close()
        End If
    End Sub

    ''' <summary>
    ''' The instance owns this connection: Clear closes it and Dispose disposes it.
    ''' </summary>
    Public Sub New()
        myConnection = PublicValues.GetConnection(240)
        TransIsMyOwn = True
    End Sub

    ''' <summary>
    ''' The caller keeps ownership of both objects. This instance joins the transaction but never
    ''' commits, rolls back or closes.
    ''' </summary>
    Public Sub New(ByVal Trans As SqlTransaction, ByVal Conn As SqlConnection)
        LockTrans = Trans
        myConnection = Conn
        TransIsMyOwn = False
    End Sub

    ''' <summary>
    ''' Replacing the connection does not change TransIsMyOwn, so Dispose may later dispose a
    ''' connection set here.
    ''' </summary>
    Public Property Connection() As SqlConnection
        Get
            Return myConnection
        End Get
        Set(ByVal Value As SqlConnection)
            myConnection = Value
        End Set
    End Property

    Public ReadOnly Property Transaction() As SqlTransaction
        Get
            Return LockTrans
        End Get
    End Property

    ''' <summary>
    ''' Returns True when the connection was already open, and only then do callers attach
    ''' LockTrans. Returns False after opening the connection itself, and the command then runs
    ''' outside any transaction.
    ''' </summary>
    Private Function OpenConn() As Boolean
        If myConnection.State = ConnectionState.Open Then
            ConnIsOpen = True
            Return True
        Else
            ConnIsOpen = False
            myConnection.Open()
            Return False
        End If
    End Function

    Private Sub CloseConn()
        If Not ConnIsOpen Then
            myConnection.Close()
        End If
    End Sub
    ''' <summary>
    ''' Uses SharedData.MainConnection rather than this instance's connection or transaction.
    ''' Returns RequestIn minus RequestOut from the first row, and sets RemainderUnit2 to RequestIn2
    ''' minus RequestOut2, with NULL columns taken as 0. Example: 50 in and 20 out returns 30. If
    ''' the procedure returns no row, the result is 0 and RemainderUnit2 keeps the value passed in.
    ''' </summary>
    Public Function GetRemainder(ByVal WarehouseNo As Integer, ByVal ac As AccListRow, Optional ByRef RemainderUnit2 As Decimal = 0) As Decimal
        Dim Conn As SqlConnection = SharedData.MainConnection
        Dim Remaind As SqlCommand = New SqlCommand("AccWarehouseGetInOut", Conn)
        Remaind.CommandTimeout = Conn.ConnectionTimeout
        Dim State As Boolean = False
        If Conn.State = ConnectionState.Closed Then
            Conn.Open()
            State = True
        End If
        Dim ReturnValue As Decimal
        Try
            Remaind.CommandType = CommandType.StoredProcedure

            Remaind.Parameters.Add("@TotalID", SqlDbType.BigInt)
            Remaind.Parameters("@TotalID").Value = ac.TotalID

            Remaind.Parameters.Add("@ControlID", SqlDbType.BigInt)
            Remaind.Parameters("@ControlID").Value = ac.ControlID

            Remaind.Parameters.Add("@DetailID1", SqlDbType.BigInt)
            Remaind.Parameters("@DetailID1").Value = ac.DetailID1

            Remaind.Parameters.Add("@DetailID2", SqlDbType.BigInt)
            Remaind.Parameters("@DetailID2").Value = ac.DetailID2

            Remaind.Parameters.Add("@WarehouseNo", SqlDbType.BigInt)
            Remaind.Parameters("@WarehouseNo").Value = WarehouseNo

            ' SingleRow asks for only one row, so only the first is read.
            Dim dr As SqlDataReader = Remaind.ExecuteReader(CommandBehavior.SingleRow)
            If dr.Read Then
                Dim RequestIn, RequestOut As Decimal
                If dr.IsDBNull(dr.GetOrdinal("RequestIn")) Then
                    RequestIn = 0
                Else
                    RequestIn = CDec(dr("RequestIn"))
                End If

                If dr.IsDBNull(dr.GetOrdinal("RequestOut")) Then
                    RequestOut = 0
                Else
                    RequestOut = CDec(dr("RequestOut"))
                End If

                ReturnValue = RequestIn - RequestOut

                If dr.IsDBNull(dr.GetOrdinal("RequestIn2")) Then
                    RequestIn = 0
                Else
                    RequestIn = CDec(dr("RequestIn2"))
                End If

                If dr.IsDBNull(dr.GetOrdinal("RequestOut2")) Then
                    RequestOut = 0
                Else
                    RequestOut = CDec(dr("RequestOut2"))
                End If

                RemainderUnit2 = RequestIn - RequestOut
            End If
            dr.Close()

        Finally
            ' Closes the shared connection only when this call opened it, leaving a caller's open
            ' connection open.
            If State = True Then
                Conn.Close()
            End If

        End Try
        Return ReturnValue
    End Function
    ''' <summary>
    ''' WhereStr is appended verbatim after WHERE. Count(*) is never NULL, but Sum is NULL on an
    ''' empty match, which gives SumValues 0. CAST to DECIMAL without precision has scale 0 in SQL
    ''' Server, so fractional request amounts do not survive in SumValues.
    ''' </summary>
    Public Function GetCount(ByRef SumValues As Decimal, Optional WhereStr As String = Nothing) As Integer

        Dim WCommand As SqlCommand = New SqlCommand("SELECT Count(*) as Total, CAST(Sum(Request) as DECIMAL) as SumValues FROM AccWarehouseDetails WITH(NOLOCK)", Connection)
        WCommand.CommandTimeout = Connection.ConnectionTimeout
        If (Not WhereStr Is Nothing) AndAlso WhereStr.Trim.Length > 0 Then
            WCommand.CommandText = "SELECT Count(*) as Total, CAST(Sum(Request) as DECIMAL) as SumValues FROM AccWarehouseDetails WITH(NOLOCK) Where " & WhereStr
        End If
        If OpenConn() Then
            WCommand.Transaction = LockTrans
        End If
        Try
            Using dr As SqlDataReader = WCommand.ExecuteReader(CommandBehavior.SingleRow)
            If dr.Read Then
                If dr.IsDBNull(1) Then
                    SumValues = 0
                Else
                    SumValues = dr.GetDecimal(1)
                End If
                If dr.IsDBNull(0) Then
                    Return 0
                Else
                    Return dr.GetInt32(0)
                End If
            Else
                SumValues = 0
            End If
            End Using

            ' Reached only when no row is read; the Finally block still closes a connection
            ' OpenConn opened.
            Return 0
        Finally
            CloseConn()
        End Try
    End Function

    Public Function GetCount() As Integer
        Dim unuse As Decimal

        Return GetCount(unuse)

    End Function

    Public Function GetCount(ByRef SumValues As Decimal, ByVal TheDate As Date) As Integer
        ' Style 111 parses yyyy/mm/dd, and the invariant culture keeps the digits and separators
        ' fixed. The comparison is against midnight of that day.
        Return GetCount(SumValues, "[Date]=Convert(datetime, '" & TheDate.ToString("yyyy/MM/dd", Globalization.CultureInfo.InvariantCulture) & "', 111)")
    End Function

    Public Function GetCountUpto(ByRef SumValues As Decimal, ByVal TheDate As Date) As Integer
        ' Includes every row up to and including midnight of TheDate.
        Return GetCount(SumValues, "[Date]<=Convert(datetime, '" & TheDate.ToString("yyyy/MM/dd", Globalization.CultureInfo.InvariantCulture) & "', 111)")
    End Function
    ''' <summary>
    ''' Loads the header, its detail rows and view rows into ds only when the header is not already
    ''' there. A cached header leaves its details unrefreshed. EnforceConstraints is switched off so
    ''' the tables can load independently, and it stays off when this returns.
    ''' </summary>
    Public Sub FindByID(ByVal ID As Long, ByVal ds As AccWinData.dsDoc)

        Dim WCommand As SqlCommand = New SqlCommand("", Connection)
        WCommand.CommandTimeout = Connection.ConnectionTimeout
        If OpenConn() Then
            WCommand.Transaction = LockTrans
        End If
        Try

            ds.EnforceConstraints = False

            Dim HeaderRow As AccWinData.dsDoc.AccWarehouseRow = ds.AccWarehouse.FindByID(ID)
            If HeaderRow Is Nothing Then
                WCommand.CommandText = "SELECT * FROM AccWarehouse WITH(NOLOCK) WHERE ID=" & ID
                ds.AccWarehouse.Load(WCommand.ExecuteReader(), LoadOption.OverwriteChanges)

                WCommand.CommandText = "SELECT * FROM AccWarehouseDetails WITH(NOLOCK) WHERE WarehouseID=" & ID
                ds.AccWarehouseDetails.Load(WCommand.ExecuteReader(), LoadOption.OverwriteChanges)
                WCommand.CommandText = "SELECT * FROM ViwAccWarehouseDetails WITH(NOLOCK) WHERE WarehouseID=" & ID
                ds.ViwAccWarehouseDetails.Load(WCommand.ExecuteReader(), LoadOption.OverwriteChanges)
            End If


        Finally
            CloseConn()
        End Try
    End Sub
    ''' <summary>
    ''' Sums Request over details whose form passes the subquery, first for non-input form types
    ''' (outputs) and then for input types. The remainder is inputs less outputs: inputs 100 and
    ''' outputs 30 give 70 after the second query. Any ID at or below 0 adds no clause, so it
    ''' matches all values. Nothing is filtered by item before the date cut-off other than these
    ''' IDs.
    ''' </summary>
    Public Shared Function GetRemainder(ByVal ac As AccListRow, ByVal UptoDate As Date, ByVal WarehouseNo As Long, Optional ByVal Conn As SqlClient.SqlConnection = Nothing) As Decimal
        If Conn Is Nothing Then
            Conn = SharedData.MainConnection
        End If
        Dim Remaind As SqlCommand
        ' The subquery's closing parenthesis is only added later, so the warehouse and item
        ' clauses below fall inside the subquery.
        Dim Filter As Object = " WarehouseID in (Select ID from dbo.AccWarehouse WITH(NOLOCK) where (not InOrOut in " & AccTypes.WareTypeInputs & ") and [Date] <= Convert(datetime, '" & UptoDate.ToString("yyyy/MM/dd", Globalization.CultureInfo.InvariantCulture) & "', 111)"
        If WarehouseNo > 0 Then
            Filter &= " AND WarehouseID=" & WarehouseNo
        End If
        If ac.TotalID > 0 Then
            Filter &= " AND OrderTotalID=" & ac.TotalID
        End If
        If ac.ControlID > 0 Then
            Filter &= " AND OrderControlID=" & ac.ControlID
        End If
        If ac.DetailID1 > 0 Then
            Filter &= " AND OrderDetailID1=" & ac.DetailID1
        End If
        If ac.DetailID2 > 0 Then
            Filter &= " AND OrderDetailID2=" & ac.DetailID2
        End If
        Filter &= ")"
        Remaind = New SqlCommand("Select COALESCE(Sum(Request),0) from dbo.AccWarehouseDetails WITH(NOLOCK) where " & Filter, Conn)
        Remaind.CommandTimeout = Conn.ConnectionTimeout
        Dim State As Boolean = False
        If Conn.State = ConnectionState.Closed Then
            Conn.Open()
            State = True
        End If
        Dim Remainder As Decimal
        Try
            Remaind.CommandType = CommandType.Text
            Dim Temp As Object = Remaind.ExecuteScalar
            If Temp Is Nothing OrElse Temp Is DBNull.Value Then Remainder = 0 Else Remainder = CDec(Temp)
            ' Swaps the negated type test for the positive one, then subtracts the earlier output
            ' sum from the input sum.
            Remaind.CommandText = Remaind.CommandText.Replace("not InOrOut in " & AccTypes.WareTypeInputs, "InOrOut in " & AccTypes.WareTypeInputs)
            Temp = Remaind.ExecuteScalar
            If Temp Is Nothing OrElse Temp Is DBNull.Value Then Remainder = 0 - Remainder Else Remainder = CDec(Temp) - Remainder
            ' Restores the negated test so the third pass sums non-input lines again.
            Remaind.CommandText = Remaind.CommandText.Replace("InOrOut in " & AccTypes.WareTypeInputs, "not InOrOut in " & AccTypes.WareTypeInputs)
            ' Third pass: back to non-input types, with the warehouse match moved to
            ' WarehouseIDTo, so lines sent into this warehouse from elsewhere are added. It runs
            ' only when WarehouseNo > 0 added a WarehouseID= clause to rename (the subquery test
            ' uses "WarehouseID in", not "="); over every warehouse the result stays inputs less
            ' outputs. Example: inputs 100, outputs 30, transfers in 20 give 100 - 30 + 20 = 90.
            If WarehouseNo > 0 Then
                Remaind.CommandText = Remaind.CommandText.Replace("WarehouseID=", "WarehouseIDTo=")
                Temp = Remaind.ExecuteScalar
                If Temp Is Nothing OrElse Temp Is DBNull.Value Then Remainder = 0 + Remainder Else Remainder = CDec(Temp) + Remainder
            End If
        Finally
            If State = True Then
                Conn.Close()
            End If

        End Try
        Return Remainder
    End Function

    ''' <summary>
    ''' Sums TotalPrice over details whose form's InOrOut equals FormType, with 0 when none match.
    ''' Unlike GetRemainder, the subquery closes here, so the warehouse and item clauses filter the
    ''' detail rows themselves. IDs at or below 0 are not filtered.
    ''' </summary>
    Public Shared Function GetFormTypeValues(ByVal ac As AccListRow, ByVal WarehouseNo As Long, ByVal FormType As Integer, Optional ByVal Conn As SqlClient.SqlConnection = Nothing) As Decimal
        If Conn Is Nothing Then
            Conn = SharedData.MainConnection
        End If
        Dim Remaind As SqlCommand
        Dim Filter As Object = " WarehouseID in (Select ID from dbo.AccWarehouse WITH(NOLOCK) where InOrOut=" & FormType & ")"
        If WarehouseNo > 0 Then
            Filter &= " AND WarehouseID=" & WarehouseNo
        End If
        If ac.TotalID > 0 Then
            Filter &= " AND OrderTotalID=" & ac.TotalID
        End If
        If ac.ControlID > 0 Then
            Filter &= " AND OrderControlID=" & ac.ControlID
        End If
        If ac.DetailID1 > 0 Then
            Filter &= " AND OrderDetailID1=" & ac.DetailID1
        End If
        If ac.DetailID2 > 0 Then
            Filter &= " AND OrderDetailID2=" & ac.DetailID2
        End If
        Remaind = New SqlCommand("Select COALESCE(Sum(TotalPrice),0) from dbo.AccWarehouseDetails WITH(NOLOCK) where " & Filter, Conn)
        Remaind.CommandTimeout = Conn.ConnectionTimeout
        Dim State As Boolean = False
        If Conn.State = ConnectionState.Closed Then
            Conn.Open()
            State = True
        End If
        Dim EmptySum As Decimal
        Try
            Remaind.CommandType = CommandType.Text
            Dim Sum As Object = Remaind.ExecuteScalar
            If Sum Is Nothing OrElse Sum Is DBNull.Value Then EmptySum = 0 Else EmptySum = CDec(Sum)
        Finally
            If State = True Then
                Conn.Close()
            End If
        End Try
        Return EmptySum
    End Function

    Public Shared Function GetFirstValues(ByVal ac As AccListRow, ByVal WarehouseNo As Long, Optional ByVal Conn As SqlClient.SqlConnection = Nothing) As Decimal
        ' Passes form type 2.
        Return GetFormTypeValues(ac, WarehouseNo, 2, Conn)
    End Function

    Public Shared Function GetInputValues(ByVal ac As AccListRow, ByVal WarehouseNo As Long, Optional ByVal Conn As SqlClient.SqlConnection = Nothing) As Decimal
        ' Passes form type 0.
        Return GetFormTypeValues(ac, WarehouseNo, 0, Conn)
    End Function

    ''' <summary>
    ''' All three outputs are zeroed first, so they read 0 when the procedure returns no row or
    ''' throws. The connection is always opened and closed here, so a passed pConn must be closed on
    ''' entry. Only a connection created here is disposed.
    ''' </summary>
    Public Shared Sub ComputeNetPrice(ByVal ac As AccListRow, ByVal UptoDate As Date, ByRef SumPrice As Decimal, ByRef SumNum As Decimal, ByRef Mean As Decimal, ByVal MeanType As AccConfigurationValues.WarehouseMeanTypes, ByVal WarehouseID As Long, ByVal WarehouseNo As Long, Optional ByVal pConn As SqlConnection = Nothing)
        Dim Conn As SqlConnection = pConn
        If Conn Is Nothing Then
            Conn = GetConnection(60)
        End If
        Dim Remaind As SqlCommand = New SqlCommand("WareComputeNetPrice", Conn)
        Remaind.CommandTimeout = Conn.ConnectionTimeout

        SumPrice = 0
        SumNum = 0
        Mean = 0
        Conn.Open()
        Try
            Remaind.CommandType = CommandType.StoredProcedure

            Remaind.Parameters.Add("@TotalID", SqlDbType.BigInt)
            Remaind.Parameters("@TotalID").Value = ac.TotalID

            Remaind.Parameters.Add("@ControlID", SqlDbType.BigInt)
            Remaind.Parameters("@ControlID").Value = ac.ControlID

            Remaind.Parameters.Add("@DetailID1", SqlDbType.BigInt)
            Remaind.Parameters("@DetailID1").Value = ac.DetailID1

            Remaind.Parameters.Add("@DetailID2", SqlDbType.BigInt)
            Remaind.Parameters("@DetailID2").Value = ac.DetailID2

            Remaind.Parameters.Add("@UptoDate", SqlDbType.DateTime)
            ' The date is sent as a yyyy/MM/dd string formatted in the current culture, which the
            ' DateTime parameter converts.
            Remaind.Parameters("@UptoDate").Value = UptoDate.ToString("yyyy/MM/dd")

            Remaind.Parameters.Add("@MeanType", SqlDbType.Int)
            Remaind.Parameters("@MeanType").Value = MeanType

            Remaind.Parameters.Add("@WarehouseID", SqlDbType.BigInt)
            Remaind.Parameters("@WarehouseID").Value = WarehouseID

            Remaind.Parameters.Add("@WarehouseNo", SqlDbType.BigInt)
            ' With NotUseWarehouseNo set, 0 is sent in place of the given number.
            If SharedData.AppConfig.Warehouse.NotUseWarehouseNo Then
                Remaind.Parameters("@WarehouseNo").Value = 0
            Else
                Remaind.Parameters("@WarehouseNo").Value = WarehouseNo
            End If

            Remaind.Parameters.Add("@MeanOnly", SqlDbType.Bit)
            Remaind.Parameters("@MeanOnly").Value = 0

            ' Marked as output, but the results are read from the returned row rather than from
            ' this parameter.
            Remaind.Parameters.Add("@TheMean", SqlDbType.Decimal)
            Remaind.Parameters("@TheMean").Direction = ParameterDirection.Output
            Remaind.Parameters("@TheMean").Value = 0

            Remaind.Parameters.Add("@UseHaml", SqlDbType.Bit)
            ' Inverts the configuration flag: WareNetPriceNotUseHaml True sends 0. The same holds
            ' for the discount flag below.
            Remaind.Parameters("@UseHaml").Value = IIf(SharedData.AppConfig.Warehouse.WareNetPriceNotUseHaml, 0, 1)

            Remaind.Parameters.Add("@UseTakhfif", SqlDbType.Bit)
            Remaind.Parameters("@UseTakhfif").Value = IIf(SharedData.AppConfig.Warehouse.WareNetPriceNotUseTakhfif, 0, 1)

            Dim dr As SqlDataReader = Remaind.ExecuteReader(CommandBehavior.SingleRow)
            If dr.Read Then
                If dr.IsDBNull(dr.GetOrdinal("SumPrice")) Then
                    SumPrice = 0
                Else
                    SumPrice = CDec(dr("SumPrice"))
                End If
                If dr.IsDBNull(dr.GetOrdinal("SumNum")) Then
                    SumNum = 0
                Else
                    SumNum = CDec(dr("SumNum"))
                End If
                If dr.IsDBNull(dr.GetOrdinal("Mean")) Then
                    Mean = 0
                Else
                    Mean = CDec(dr("Mean"))
                End If
            End If
            dr.Close()

        Finally
            Conn.Close()
            If pConn Is Nothing Then Conn.Dispose()
        End Try
    End Sub
    ''' <summary>
    ''' Saves only header rows through the shared adapter. The adapter's connection is reset in
    ''' Finally, so it does not keep this instance's connection even when Update throws.
    ''' </summary>
    Public Sub UpdateMain(ByVal ds As dsDoc)
        If OpenConn() Then
            ' The transaction is attached only when the connection was already open, matching the
            ' other instance queries.
            Common.SetDataAdapterTransaction(SharedData.daWarehouse, LockTrans)
        End If
        SharedData.SetConnection(SharedData.daWarehouse, myConnection)
        Try
            SharedData.daWarehouse.Update(ds.AccWarehouse)
        Finally
            SharedData.SetConnection(SharedData.daWarehouse)
            CloseConn()
        End Try
    End Sub

    ''' <summary>
    ''' The adapters run in this order, so header rows are written before detail and delivery rows.
    ''' All three shared adapters are pointed at this connection for the call and reset afterwards.
    ''' </summary>
    Public Sub UpdateDetail(ByVal ds As dsDoc)
        If OpenConn() Then
            Common.SetDataAdapterTransaction(SharedData.daWarehouse, LockTrans)
            Common.SetDataAdapterTransaction(SharedData.daWarehouseDetails, LockTrans)
            Common.SetDataAdapterTransaction(SharedData.daWarehouseDelivery, LockTrans)
        End If
        SharedData.SetConnection(SharedData.daWarehouse, myConnection)
        SharedData.SetConnection(SharedData.daWarehouseDetails, myConnection)
        SharedData.SetConnection(SharedData.daWarehouseDelivery, myConnection)
        Try
            SharedData.daWarehouse.Update(ds.AccWarehouse)
            SharedData.daWarehouseDetails.Update(ds.AccWarehouseDetails)
            SharedData.daWarehouseDelivery.Update(ds.AccWarehouseDelivery)
        Finally
            SharedData.SetConnection(SharedData.daWarehouse)
            SharedData.SetConnection(SharedData.daWarehouseDetails)
            SharedData.SetConnection(SharedData.daWarehouseDelivery)
            CloseConn()
        End Try
    End Sub
    ''' <summary>
    ''' The smaller of the earliest AccWarehouse date and the earliest AccDocHeader DocDate with ID
    ''' above 0. Filter is applied only to the AccWarehouse part. MIN skips NULLs, and when both
    ''' tables give nothing the current time is returned.
    ''' </summary>
    Public Function GetFirstDate(Optional ByVal Filter As String = "") As Date
        Dim WCommand As SqlCommand = New SqlCommand("select min([Date]) as Date FROM (SELECT min([Date]) as Date FROM AccWarehouse WITH(NOLOCK) UNION select min([DocDate]) as Date FROM AccDocHeader WITH(NOLOCK) WHERE ID>0) t", Connection)
        WCommand.CommandTimeout = Connection.ConnectionTimeout
        If Filter.Trim.Length > 0 Then
            WCommand.CommandText = "select min([Date]) as Date FROM (SELECT min([Date]) as Date FROM AccWarehouse WITH(NOLOCK) WHERE " & Filter & " UNION select min([DocDate]) as Date FROM AccDocHeader WITH(NOLOCK) WHERE ID>0) t"
        End If
        If OpenConn() Then
            WCommand.Transaction = LockTrans
        End If
        Try
            Dim FDate As Object = WCommand.ExecuteScalar
            If FDate Is Nothing OrElse FDate Is DBNull.Value Then Return Now
            Return CDate(FDate)
        Finally
            CloseConn()
        End Try
    End Function
    ''' <summary>
    ''' Mirror of GetFirstDate using MAX. Filter again applies only to AccWarehouse, and the current
    ''' time is returned when there is no date.
    ''' </summary>
    Public Function GetLastDate(Optional ByVal Filter As String = "") As Date
        Dim WCommand As SqlCommand = New SqlCommand("select max([Date]) as Date FROM (SELECT max([Date]) as Date FROM AccWarehouse WITH(NOLOCK) UNION select max([DocDate]) as Date FROM AccDocHeader WITH(NOLOCK) WHERE ID>0) t", Connection)
        WCommand.CommandTimeout = Connection.ConnectionTimeout
        If Filter.Trim.Length > 0 Then
            WCommand.CommandText = "select max([Date]) as Date FROM (SELECT max([Date]) as Date FROM AccWarehouse WITH(NOLOCK) WHERE " & Filter & " UNION select max([DocDate]) as Date FROM AccDocHeader WITH(NOLOCK) WHERE ID>0) t"
        End If
        If OpenConn() Then
            WCommand.Transaction = LockTrans
        End If
        Try
            Dim FDate As Object = WCommand.ExecuteScalar
            If FDate Is Nothing OrElse FDate Is DBNull.Value Then Return Now
            Return CDate(FDate)
        Finally
            CloseConn()
        End Try
    End Function

    ''' <summary>
    ''' Matches both the given type and that type plus 1000: type 3 searches InOrOut 3 and 1003.
    ''' Returns the current time when no such form exists in that warehouse.
    ''' </summary>
    Public Function GetLastDate(ByVal Type As AccTypes.WarehouseType, ByVal WaherhouseID As Long) As Date
        Dim WCommand As SqlCommand = New SqlCommand("SELECT max([Date]) as Date FROM AccWarehouse WITH(NOLOCK) WHERE InOROut in (" & CInt(Type) & "," & (CInt(Type) + 1000) & ") AND WarehouseID=" & WaherhouseID, Connection)
        WCommand.CommandTimeout = Connection.ConnectionTimeout
        If OpenConn() Then
            WCommand.Transaction = LockTrans
        End If
        Try
            Dim FDate As Object = WCommand.ExecuteScalar
            If FDate Is Nothing OrElse FDate Is DBNull.Value Then Return Now
            Return CDate(FDate)
        Finally
            CloseConn()
        End Try
    End Function
    ''' <summary>
    ''' Uses the same type pair as GetLastDate. Returns 0 when the warehouse has no form of that
    ''' type, so a caller adding 1 gets 1.
    ''' </summary>
    Public Function GetLastNumber(ByVal Type As AccTypes.WarehouseType, ByVal WaherhouseID As Long) As Long
        Dim WCommand As SqlCommand = New SqlCommand("SELECT max(Number) as Number FROM AccWarehouse WITH(NOLOCK) WHERE InOROut in (" & CInt(Type) & "," & (CInt(Type) + 1000) & ") AND WarehouseID=" & WaherhouseID, Connection)
        WCommand.CommandTimeout = Connection.ConnectionTimeout
        If OpenConn() Then
            WCommand.Transaction = LockTrans
        End If
        Try
            Dim LNumber As Object = WCommand.ExecuteScalar
            If LNumber Is Nothing OrElse LNumber Is DBNull.Value Then Return 0
            Return CLng(LNumber)
        Finally
            CloseConn()
        End Try
    End Function


End Class
