' Loads, checks and moves chart-of-accounts data on four levels (Total, Control, DetailID1,
' DetailID2), which are joined by the AccTotalControl, AccControlDetail and AccDetailDetail
' relation tables. The shared usage methods count how often an account ID appears in other tables.
' IsAccountDeleteable and MoveData hand their work to stored procedures on
' SharedData.MainConnection. LoadAccList fills a dataset and flattens it into AccList by walking
' totals, then controls, then both detail levels. The fill helpers do not take the dataset or
' option flags as parameters; they read them from shared fields that LoadAccList sets first, so
' two loads running at once would share that state. Instances hold a connection and an optional
' transaction, which only FillByID uses.
Imports System.Data.SqlClient
Imports AccWin.AccTools
Imports AccWinData.dsAccounts

''' <summary>
''' An instance either owns its connection (parameterless constructor) or borrows a caller's
''' connection and transaction. Clear and Dispose close or dispose only what the instance owns.
''' </summary>
Public Class Accounts
    Implements IDisposable
#Region "Properties"
    ''' <summary>
    ''' Members are numbered 0 to 5 in declaration order, because only the first has an explicit
    ''' value.
    ''' </summary>
    Public Enum AccType
        AccTypePayable = 0
        AccTypeReceivable
        AccTypePerson
        AccTypeCompany
        AccTypeWarehouse
        AccTypePayment
    End Enum
    ''' <summary>
    ''' Holds the caller's transaction when borrowed. It stays Nothing unless a transaction is
    ''' passed in; Clear rolls it back when the instance owns it.
    ''' </summary>
    Dim LockTrans As SqlClient.SqlTransaction

    Private Const MyIsolation As IsolationLevel = IsolationLevel.ReadCommitted
    Private myConnection As SqlConnection
    ''' <summary>
    ''' True only when the parameterless constructor ran. It decides whether Clear rolls back and
    ''' closes, and whether Dispose disposes the connection.
    ''' </summary>
    Private TransIsMyOwn As Boolean
    ''' <summary>
    ''' Records whether the connection was already open when OpenConn last ran, so CloseConn closes
    ''' only a connection that OpenConn opened.
    ''' </summary>
    Private ConnIsOpen As Boolean
    Protected disposed As Boolean = False

    ''' <summary>
    ''' Writes a log entry on every call, even a repeated one. Clear runs before the connection is
    ''' disposed, so any rollback still has a live connection. A borrowed connection is never
    ''' disposed here.
    ''' </summary>
    Protected Overridable Overloads Sub Dispose(ByVal disposing As Boolean)
        SecLog.SaveLog("Dispose Document")
        If Not Me.disposed Then
            If disposing Then
                Me.Clear()

                ' Dispose components that you have created.
                If TransIsMyOwn Then myConnection.Dispose()
            End If
        End If
        ' The instance is marked disposed even when called with disposing False. In that case
        ' nothing is released.
        Me.disposed = True

    End Sub

    ' This method calls the protected Dispose method with a parameter of True.
    Overloads Sub Dispose() Implements IDisposable.Dispose
        ' Dispose of the managed and unmanaged resources used.
        Dispose(True)
        ' Tell the garbage collector to bypass the finalization of this instance.
        GC.SuppressFinalize(Me)
    End Sub

#End Region
    ''' <summary>
    ''' Does nothing for a borrowed connection except log. For an owned one, any open transaction is
    ''' rolled back, so uncommitted work is discarded. The connection is only closed, not disposed,
    ''' so the instance stays usable.
    ''' </summary>
    Public Sub Clear()
        SecLog.SaveLog("Clear Accounts")
        If TransIsMyOwn Then
            If LockTrans IsNot Nothing Then
                ' Rollback has to happen before Dispose and before the connection closes; the
                ' transaction needs its connection to roll back.
                LockTrans.Rollback()
                LockTrans.Dispose()
                LockTrans = Nothing
            End If
            ' Closing only when the state is Open avoids acting on a connection that is already
            ' closed or never opened.
            If myConnection.State = ConnectionState.Open Then
                myConnection.Close()
            End If
            SecLog.SaveLog("Accounts Cleared")
        End If
    End Sub

    ''' <summary>
    ''' The connection is created here but not opened. OpenConn opens it lazily the first time an
    ''' instance method needs it.
    ''' </summary>
    Public Sub New()
        SecLog.SaveLog("New Accounts (Default Parameters)")
        myConnection = PublicValues.GetConnection(240)
        TransIsMyOwn = True
    End Sub

    ''' <summary>
    ''' Both arguments stay owned by the caller. Trans may be Nothing, and commands then run without
    ''' a transaction.
    ''' </summary>
    Public Sub New(ByVal Trans As SqlClient.SqlTransaction, ByVal Conn As SqlClient.SqlConnection)
        SecLog.SaveLog("New Accounts (With Trans and Conn)")
        LockTrans = Trans
        myConnection = Conn
        TransIsMyOwn = False
    End Sub


    ''' <summary>
    ''' Exposes the connection so callers can run further commands on the same connection as this
    ''' instance.
    ''' </summary>
    Public ReadOnly Property Connection() As SqlConnection
        Get
            Return myConnection
        End Get
    End Property
    ''' <summary>
    ''' Returns the borrowed transaction, or Nothing for an owned instance.
    ''' </summary>
    Public ReadOnly Property Transaction() As SqlClient.SqlTransaction
        Get
            Return LockTrans
        End Get
    End Property

    ''' <summary>
    ''' Returns True when the connection was already open. Example: a caller's connection is already
    ''' open, so ConnIsOpen becomes True and the matching CloseConn leaves it open for the caller.
    ''' </summary>
    Private Function OpenConn() As Boolean
        SecLog.SaveLog("Accounts OpenConn Connection.State=" & myConnection.State.ToString)
        If myConnection.State = ConnectionState.Open Then
            ConnIsOpen = True
            Return True
        Else
            ConnIsOpen = False
            myConnection.Open()
            Return False
        End If
    End Function

    ''' <summary>
    ''' Depends on the ConnIsOpen value left by the most recent OpenConn, so it must be paired with
    ''' a preceding OpenConn call.
    ''' </summary>
    Private Sub CloseConn()
        SecLog.SaveLog("Accounts CloseConn Connection.State=" & myConnection.State.ToString)
        If Not ConnIsOpen Then
            myConnection.Close()
        End If
    End Sub
    ''' <summary>
    ''' Counts every use of a level-1 account by passing the column name "TotalID" to AccIDUsed.
    ''' </summary>
    Public Shared Function TotalIDUsed(ByVal ID As Int64, _
                                       ByRef DocCount As Integer, _
                                       ByRef RelCount As Integer, _
                                       ByRef WareCount As Integer, _
                                       ByRef FactorCount As Integer, _
                                       ByRef OrderCount As Integer, _
                           ByRef ChequeCount As Integer, _
                           ByRef ChickenCount As Integer, _
                           ByRef SelAndBuyCount As Integer, _
                           ByRef POSCount As Integer) As Integer
        Return AccIDUsed("TotalID", ID, DocCount, RelCount, WareCount, FactorCount, OrderCount, ChequeCount, ChickenCount, SelAndBuyCount, POSCount)
    End Function
    ''' <summary>
    ''' Same as TotalIDUsed, but matches the "ControlID" columns.
    ''' </summary>
    Public Shared Function ControlIDUsed(ByVal ID As Int64, _
                                         ByRef DocCount As Integer, _
                                         ByRef RelCount As Integer, _
                                         ByRef WareCount As Integer, _
                                         ByRef FactorCount As Integer, _
                                         ByRef OrderCount As Integer, _
                                         ByRef ChequeCount As Integer, _
                                         ByRef ChickenCount As Integer, _
                                         ByRef SelAndBuyCount As Integer, _
                                         ByRef POSCount As Integer) As Integer
        Return AccIDUsed("ControlID", ID, DocCount, RelCount, WareCount, FactorCount, OrderCount, ChequeCount, ChickenCount, SelAndBuyCount, POSCount)
    End Function
    ''' <summary>
    ''' A detail account can sit on level 3 or level 4, so it is counted twice: once against
    ''' DetailID1 columns and once against DetailID2 columns. The two sets of counts are then added.
    ''' Example: 2 document items use it as DetailID1 and 1 as DetailID2, giving DocCount 3, and the
    ''' return value includes both totals.
    ''' </summary>
    Public Shared Function DetailIDUsed(ByVal ID As Int64, _
                                        ByRef DocCount As Integer, _
                                        ByRef RelCount As Integer, _
                                        ByRef WareCount As Integer, _
                                        ByRef FactorCount As Integer, _
                                        ByRef OrderCount As Integer, _
                                        ByRef ChequeCount As Integer, _
                                        ByRef ChickenCount As Integer, _
                                        ByRef SelAndBuyCount As Integer, _
                                        ByRef POSCount As Integer) As Integer
        ' Scratch counters for the second pass. AccIDUsed overwrites most of its ByRef counters,
        ' so passing the caller's variables twice would lose the first pass.
        Dim StackDoc As Integer, StackRel As Integer, StackWare As Integer, StackFactor As Integer, StackOrder As Integer

        Dim StackCheque As Integer, StackChicken As Integer
        Dim StackSelAndBuyCount As Integer, StackPOSCount As Integer
        DetailIDUsed = AccIDUsed("DetailID1", ID, DocCount, RelCount, WareCount, FactorCount, OrderCount, ChequeCount, ChickenCount, SelAndBuyCount, POSCount) + AccIDUsed("DetailID2", ID, StackDoc, StackRel, StackWare, StackFactor, StackOrder, StackCheque, StackChicken, StackSelAndBuyCount, StackPOSCount)
        ' Merges the DetailID2 counts into the caller's counters after both queries have run.
        DocCount += StackDoc : RelCount += StackRel : WareCount += StackWare : FactorCount += StackFactor : OrderCount += StackOrder : ChequeCount += StackCheque : ChickenCount += StackChicken : SelAndBuyCount += StackSelAndBuyCount : POSCount += StackPOSCount
    End Function
    ''' <summary>
    ''' IDName is put into the SQL text as a column name or column suffix, so it must be one of the
    ''' fixed names used by the callers; only the ID goes in as a parameter. Each block runs one
    ''' Count(*) query and stores the count. DocCount, RelCount, ChequeCount, SelAndBuyCount,
    ''' ChickenCount, WareCount, OrderCount and POSCount are assigned first, and some are then added
    ''' to. FactorCount is zeroed and then added to. The return value is the sum of all nine
    ''' counters; for example 5 document items plus 1 relation gives 6.
    ''' </summary>
    Public Shared Function AccIDUsed(ByVal IDName As String, _
                                     ByVal ID As Int64, _
                                     ByRef DocCount As Integer, _
                                     ByRef RelCount As Integer, _
                                     ByRef WareCount As Integer, _
                                     ByRef FactorCount As Integer, _
                                     ByRef OrderCount As Integer, _
                                     ByRef ChequeCount As Integer, _
                                     ByRef ChickenCount As Integer, _
                                     ByRef SelAndBuyCount As Integer, _
                                     ByRef POSCount As Integer) As Integer
        ' Uses the shared main connection and no transaction, so this shared method does not
        ' depend on any instance's connection.
        Dim MyCmd As New SqlCommand("", SharedData.MainConnection)
        ' Uses the connection's connect timeout as the command timeout for every query below.
        MyCmd.CommandTimeout = MyCmd.Connection.ConnectionTimeout
        Dim MyDR As SqlDataReader
        ' A non-positive ID returns 0 before any query runs, and the ByRef counters keep whatever
        ' values the caller passed in.
        If ID <= 0 Then Return 0
        MyCmd.Parameters.Add("@ID", SqlDbType.BigInt).Value = ID
        ' Opens the shared connection if needed and leaves it open afterwards for other users.
        If SharedData.MainConnection.State <> ConnectionState.Open Then SharedData.MainConnection.Open()
        ' Number Of documents ----------------------------------------------------
        MyCmd.CommandText = "Select Count(*) as [Count], Sum(Credit) as Credit, Sum(Debit) as Debit from AccDocItem  with(nolock) where " & IDName & "=@ID"
        ' Count(*) without GROUP BY always returns exactly one row, so Read succeeds and the
        ' DBNull branches only guard against the unexpected. The Sum columns are fetched but never
        ' read. WITH(NOLOCK) reads may include rows from uncommitted transactions.
        MyDR = MyCmd.ExecuteReader(CommandBehavior.SingleResult)
        If MyDR.Read Then
            If MyDR("Count") Is System.DBNull.Value Then
                DocCount = 0
            Else
                DocCount = CInt(MyDR("Count"))
            End If
            MyDR.Close()

        Else
            RelCount = 0
            MyDR.Close()
        End If
        ' -------------------------------------------------------------------------

        ' Number Of Relations ----------------------------------------------------
        MyCmd.CommandText = "Select Count(*) as [Count] from AccTotalControl with(nolock) where " & IDName & "=@ID"
        ' Counts relation rows in AccTotalControl whose column named by IDName equals the ID.
        MyDR = MyCmd.ExecuteReader(CommandBehavior.SingleResult)
        If MyDR.Read Then
            If MyDR("Count") Is System.DBNull.Value Then
                RelCount = 0
            Else
                RelCount = CInt(MyDR("Count"))
            End If
            MyDR.Close()
        Else
            RelCount = 0
            MyDR.Close()
        End If
        ' -------------------------------------------------------------------------

        ' Number Of Cheque Infos -------------------------------------------------
        MyCmd.CommandText = "Select Count(*) as [Count] from AccChequeInfo with(nolock) where " & IDName & "=@ID"
        ' Counts cheque definitions in AccChequeInfo that refer to the ID.
        MyDR = MyCmd.ExecuteReader(CommandBehavior.SingleResult)

        If MyDR.Read Then
            If MyDR("Count") Is System.DBNull.Value Then
                ChequeCount = 0
            Else
                ChequeCount = CInt(MyDR("Count"))
            End If
            MyDR.Close()
        Else
            ChequeCount = 0
            MyDR.Close()
        End If
        ' -------------------------------------------------------------------------

        ' Number Of Factor Details -----------------------------------------------
        FactorCount = 0
        ' The column name is built with the prefix "Order". For example, IDName "TotalID" queries
        ' the column OrderTotalID.
        MyCmd.CommandText = "Select Count(*) as [Count] from AccFactorDetail with(nolock) where Order" & IDName & "=@ID"
        MyDR = MyCmd.ExecuteReader(CommandBehavior.SingleResult)

        If MyDR.Read Then
            If Not MyDR("Count") Is System.DBNull.Value Then
                FactorCount += MyDR("Count")
            End If
            MyDR.Close()
        Else
            MyDR.Close()
        End If
        ' -------------------------------------------------------------------------

        ' Number Of Selation Buy And ... -----------------------------------------
        MyCmd.CommandText = "Select Count(*) as [Count] from AccSelAndBuyForm1 with(nolock) where " & IDName & "=@ID"
        ' Counts AccSelAndBuyForm1 rows whose IDName column matches the ID.
        MyDR = MyCmd.ExecuteReader(CommandBehavior.SingleResult)
        If MyDR.Read Then
            If MyDR("Count") Is System.DBNull.Value Then
                SelAndBuyCount = 0
            Else
                SelAndBuyCount = CInt(MyDR("Count"))
            End If
            MyDR.Close()

        Else
            SelAndBuyCount = 0
            MyDR.Close()
        End If
        ' -------------------------------------------------------------------------

        ' Number Of Orders -------------------------------------------------------
        MyCmd.CommandText = "Select Count(*) as [Count] from AccSellFactor with(nolock) where Order" & IDName & "=@ID OR Buyer" & IDName & "=@ID OR Seller" & IDName & "=@ID OR Haml" & IDName & "=@ID OR Vizitor" & IDName & "=@ID OR Destinition like '@ac;' + CAST(@ID AS varchar(20)) + ';%;%;%'"
        ' A sell-factor row counts once even if several of its role columns (Order, Buyer, Seller,
        ' Haml, Vizitor) match, because the conditions are joined with OR inside one Count(*). A
        ' row also counts if its Destinition text matches a semicolon-separated pattern that
        ' contains the ID.
        MyDR = MyCmd.ExecuteReader(CommandBehavior.SingleResult)

        If MyDR.Read Then
            If MyDR("Count") Is System.DBNull.Value Then
                OrderCount = 0
            Else
                OrderCount = CInt(MyDR("Count"))
            End If
            MyDR.Close()
        Else
            OrderCount = 0
            MyDR.Close()
        End If
        ' -------------------------------------------------------------------------

        ' Number Of Order Trucks Details -----------------------------------------
        MyCmd.CommandText = "Select Count(*) as [Count] from AccSellFactorTrucks with(nolock) where Haml" & IDName & "=@ID OR Chaper" & IDName & "=@ID"
        ' Truck rows that match either the Haml or the Chaper column are added to the order count,
        ' not stored separately.
        MyDR = MyCmd.ExecuteReader(CommandBehavior.SingleResult)

        If MyDR.Read Then
            If Not MyDR("Count") Is System.DBNull.Value Then
                OrderCount += MyDR("Count")
            End If
            MyDR.Close()
        Else
            MyDR.Close()
        End If
        ' -------------------------------------------------------------------------

        ' Number Of Order Details ------------------------------------------------
        MyCmd.CommandText = "Select Count(*) as [Count] from AccSellFactorShip with(nolock) where Kala" & IDName & "=@ID"
        ' Shipment rows matched through their Kala column are also added to OrderCount.
        MyDR = MyCmd.ExecuteReader(CommandBehavior.SingleResult)

        If MyDR.Read Then
            If Not MyDR("Count") Is System.DBNull.Value Then
                OrderCount += MyDR("Count")
            End If
            MyDR.Close()
        Else
            MyDR.Close()
        End If
        ' -------------------------------------------------------------------------

        ' Number Of Warehouses ---------------------------------------------------
        MyCmd.CommandText = "Select Count(*) as [Count] from AccWarehouse with(nolock) where Person" & IDName & "=@ID"
        ' WareCount starts from warehouse documents whose Person column matches; the next two
        ' queries add to it.
        MyDR = MyCmd.ExecuteReader(CommandBehavior.SingleResult)

        If MyDR.Read Then
            If MyDR("Count") Is System.DBNull.Value Then
                WareCount = 0
            Else
                WareCount = CInt(MyDR("Count"))
            End If
            MyDR.Close()
        Else
            WareCount = 0
            MyDR.Close()
        End If
        ' -------------------------------------------------------------------------

        ' Number Of Warehouse Details --------------------------------------------
        MyCmd.CommandText = "Select Count(*) as [Count] from AccWarehouseDetails with(nolock) where Order" & IDName & "=@ID OR Order" & IDName & "=@ID"
        ' Adds warehouse detail rows whose Order column matches.
        MyDR = MyCmd.ExecuteReader(CommandBehavior.SingleResult)

        If MyDR.Read Then
            If Not MyDR("Count") Is System.DBNull.Value Then
                WareCount += MyDR("Count")
            End If
            MyDR.Close()
        Else
            MyDR.Close()
        End If
        ' -------------------------------------------------------------------------

        ' Number Of Product Tree Items -------------------------------------------
        MyCmd.CommandText = "Select Count(*) as [Count] from AccWareProductTree with(nolock) where Main" & IDName & "=@ID OR " & IDName & "=@ID"
        ' Product tree rows count if the ID appears in either the Main column or the plain column.
        MyDR = MyCmd.ExecuteReader(CommandBehavior.SingleResult)

        If MyDR.Read Then
            If Not MyDR("Count") Is System.DBNull.Value Then
                WareCount += MyDR("Count")
            End If
            MyDR.Close()
        Else
            MyDR.Close()
        End If
        ' -------------------------------------------------------------------------

        ' Chickens
        ' -------------------------------------------------------------------------
        MyCmd.CommandText = "Select Count(*) as [Count] from Chicken with(nolock) where Order" & IDName & "=@ID OR Seller" & IDName & "=@ID OR Buyer" & IDName & "=@ID OR Truck" & IDName & "=@ID"
        ' A Chicken row counts once if any of its four role columns (Order, Seller, Buyer, Truck)
        ' matches.
        MyDR = MyCmd.ExecuteReader(CommandBehavior.SingleResult)

        If MyDR.Read Then
            If MyDR("Count") Is System.DBNull.Value Then
                ChickenCount = 0
            Else
                ChickenCount = CInt(MyDR("Count"))
            End If
            MyDR.Close()
        Else
            ChickenCount = 0
            MyDR.Close()
        End If
        ' -------------------------------------------------------------------------

        ' -------------------------------------------------------------------------
        MyCmd.CommandText = "Select Count(*) as [Count] from POSMain with(nolock) where Person" & IDName & "=@ID"
        ' Point-of-sale headers matched through the Person column.
        MyDR = MyCmd.ExecuteReader(CommandBehavior.SingleResult)

        If MyDR.Read Then
            If MyDR("Count") Is System.DBNull.Value Then
                POSCount = 0
            Else
                POSCount = CInt(MyDR("Count"))
            End If
            MyDR.Close()
        Else
            POSCount = 0
            MyDR.Close()
        End If
        ' -------------------------------------------------------------------------

        ' -------------------------------------------------------------------------
        MyCmd.CommandText = "Select Count(*) as [Count] from POSDetail with(nolock) where Order" & IDName & "=@ID"
        ' POS detail rows are added to POSCount. After this block the nine counters are summed to
        ' form the return value.
        MyDR = MyCmd.ExecuteReader(CommandBehavior.SingleResult)

        If MyDR.Read Then
            If Not MyDR("Count") Is System.DBNull.Value Then
                POSCount += MyDR("Count")
            End If
            MyDR.Close()
        Else
            MyDR.Close()
        End If
        ' -------------------------------------------------------------------------
        AccIDUsed = DocCount + RelCount + WareCount + FactorCount + OrderCount + ChequeCount + ChickenCount + SelAndBuyCount + POSCount
    End Function

    ''' <summary>
    ''' Each member is a distinct power of two, from 1 up to 8388608, so any set of them combines
    ''' with Or. Even with every member set the value is 16777215, which fits in the eight low
    ''' decimal digits that IsAccountDeleteable keeps for flags.
    ''' </summary>
    <Flags()>
    Public Enum DeleteableAccountFlags
        None = 0
        AccChequeIn = 1
        AccChequeInCredit = 2
        AccChequeInfo = 4
        AccChequeInOwner = 8
        AccChequeOut = 16
        AccChequeOutDebit = 32
        ACCChequeOutItemInfo = 64
        ACCDocItem = 128
        ACCFACtor = 256
        ACCFACtorDetail = 512
        ACCSellFactor = 1024
        ACCSellFactorShip = 2048
        ACCSellFactorTrucks = 4096
        ACCWarehouse = 8192
        ACCWarehouseDetails = 16384
        ACCWarehouseInfo = 32768
        ACCWareProductTree = 65536
        Chicken = 131072
        POSDetail = 262144
        POSMain = 524288
        WareCount = 1048576
        AccDetailDetail = 2097152
        AccControlDetail = 4194304
        AccTotalControl = 8388608
    End Enum

    ''' <summary>
    ''' Appends one line per set flag, each starting with vbCr, in the order the flags are declared.
    ''' None gives an empty string. Several cheque flags share the same label text.
    ''' </summary>
    Private Shared Function GetDeleteableAccountObjects(ByVal Flags As DeleteableAccountFlags) As String
        Dim Ret As String = ""
        If (Flags And DeleteableAccountFlags.AccChequeIn) <> 0 Then Ret &= vbCr & "- اسناد دریافتنی"
        If (Flags And DeleteableAccountFlags.AccChequeInCredit) <> 0 Then Ret &= vbCr & "- اسناد دریافتنی"
        If (Flags And DeleteableAccountFlags.AccChequeInfo) <> 0 Then Ret &= vbCr & "- تعریف دسته چک"
        If (Flags And DeleteableAccountFlags.AccChequeInOwner) <> 0 Then Ret &= vbCr & "- اسناد دریافتنی"
        If (Flags And DeleteableAccountFlags.AccChequeOut) <> 0 Then Ret &= vbCr & "- اسناد پرداختنی"
        If (Flags And DeleteableAccountFlags.AccChequeOutDebit) <> 0 Then Ret &= vbCr & "- اسناد پرداختنی"
        If (Flags And DeleteableAccountFlags.ACCChequeOutItemInfo) <> 0 Then Ret &= vbCr & "- اسناد پرداختنی"
        If (Flags And DeleteableAccountFlags.ACCDocItem) <> 0 Then Ret &= vbCr & "- بند‌های اسناد حسابداری"
        If (Flags And DeleteableAccountFlags.ACCFACtor) <> 0 Then Ret &= vbCr & "- صورتحساب‌های خرید و فروش"
        If (Flags And DeleteableAccountFlags.ACCFACtorDetail) <> 0 Then Ret &= vbCr & "- کالاهای صورتحساب‌ها"
        If (Flags And DeleteableAccountFlags.ACCSellFactor) <> 0 Then Ret &= vbCr & "- سفارشات"
        If (Flags And DeleteableAccountFlags.ACCSellFactorShip) <> 0 Then Ret &= vbCr & "- قرارداد/کشتی سفارشات"
        If (Flags And DeleteableAccountFlags.ACCSellFactorTrucks) <> 0 Then Ret &= vbCr & "- اطلاعات خودرو سفارشات"
        If (Flags And DeleteableAccountFlags.ACCWarehouse) <> 0 Then Ret &= vbCr & "- رسید/حواله"
        If (Flags And DeleteableAccountFlags.ACCWarehouseDetails) <> 0 Then Ret &= vbCr & "- کالاهای رسید/حواله"
        If (Flags And DeleteableAccountFlags.ACCWarehouseInfo) <> 0 Then Ret &= vbCr & "- مشخصات تکمیلی کالاها"
        If (Flags And DeleteableAccountFlags.ACCWareProductTree) <> 0 Then Ret &= vbCr & "- درخت محصول"
        If (Flags And DeleteableAccountFlags.Chicken) <> 0 Then Ret &= vbCr & "- مرغ زنده"
        If (Flags And DeleteableAccountFlags.POSDetail) <> 0 Then Ret &= vbCr & "- کالاهای پوز فروشگاهی"
        If (Flags And DeleteableAccountFlags.POSMain) <> 0 Then Ret &= vbCr & "- پوز فروشگاهی"
        If (Flags And DeleteableAccountFlags.WareCount) <> 0 Then Ret &= vbCr & "- انبارگردانی"
        If (Flags And DeleteableAccountFlags.AccDetailDetail) <> 0 Then Ret &= vbCr & "- ارتباط تفصیلی‌ سطح ۳ و ۴"
        If (Flags And DeleteableAccountFlags.AccControlDetail) <> 0 Then Ret &= vbCr & "- ارتباط معین و تفصیلی"
        If (Flags And DeleteableAccountFlags.AccTotalControl) <> 0 Then Ret &= vbCr & "- ارتباط کل و معین"
        Return Ret
    End Function
    ''' <summary>
    ''' Runs the AccountIsUsed stored procedure, which returns one number that carries two values.
    ''' The part at or above 10^8 becomes the return value; the last eight decimal digits are a
    ''' DeleteableAccountFlags set, which is turned into text in Objects. Example: 300000384 gives
    ''' flags 384 (ACCFACtor plus ACCDocItem) and a return value of 3.
    ''' </summary>
    Public Shared Function IsAccountDeleteable( _
        ByVal TotalID As Int64, _
        ByVal ControlID As Int64, _
        ByVal DetailID1 As Int64, _
        ByVal DetailID2 As Int64, _
        ByVal ForRelation As Boolean, _
        ByVal FullSearch As Boolean, _
        ByRef Objects As String _
    ) As Long
        Dim MyCmd As New SqlClient.SqlCommand("AccountIsUsed", SharedData.MainConnection)
        MyCmd.CommandTimeout = MyCmd.Connection.ConnectionTimeout
        MyCmd.Parameters.Add("@TotalID", SqlDbType.BigInt, 0)
        MyCmd.Parameters.Add("@ControlID", SqlDbType.BigInt, 0)
        MyCmd.Parameters.Add("@DetailID1", SqlDbType.BigInt, 0)
        MyCmd.Parameters.Add("@DetailID2", SqlDbType.BigInt, 0)
        MyCmd.Parameters.Add("@ForRelation", SqlDbType.Bit, 0)
        MyCmd.Parameters.Add("@Full", SqlDbType.Bit, 0)

        MyCmd.Parameters("@TotalID").Value = TotalID
        MyCmd.Parameters("@ControlID").Value = ControlID
        MyCmd.Parameters("@DetailID1").Value = DetailID1
        MyCmd.Parameters("@DetailID2").Value = DetailID2
        ' Booleans are sent as 1 or 0 for the bit parameters.
        MyCmd.Parameters("@ForRelation").Value = IIf(ForRelation, 1, 0)
        MyCmd.Parameters("@Full").Value = IIf(FullSearch, 1, 0)
        ' Opened records whether this method opened the shared connection, so the Finally block
        ' closes only a connection this method opened.
        Dim Opened As Boolean = False
        If SharedData.MainConnection.State = ConnectionState.Closed Then
            SharedData.MainConnection.Open() : Opened = True
        End If
        Try
            ' Execute Percedure
            MyCmd.CommandType = CommandType.StoredProcedure
            ' If the procedure returns no rows, ExecuteScalar gives Nothing and CLng turns that
            ' into 0. A database NULL would make CLng throw.
            IsAccountDeleteable = CLng(MyCmd.ExecuteScalar)
            ' VB Mod keeps the sign of the dividend, so a negative result gives non-positive flags
            ' and Objects is not touched.
            Dim ObjectFlags As Long = IsAccountDeleteable Mod 100000000
            ' Objects is assigned only when at least one flag is set; otherwise the caller's value
            ' stays as it was.
            If ObjectFlags > 0 Then
                Objects = GetDeleteableAccountObjects(CType(ObjectFlags, DeleteableAccountFlags))
            End If
            ' Dividing gives a Double; Floor then removes the flag digits. Example: 300000384 /
            ' 10^8 = 3.00000384, which floors to 3. A value of -1 floors to -1.
            IsAccountDeleteable = Math.Floor(IsAccountDeleteable / 10 ^ 8)
        Finally
            If Opened Then _
        SharedData.MainConnection.Close()
        End Try
    End Function
    ''' <summary>
    ''' An instance method, but it runs on SharedData.MainConnection, not on this instance's
    ''' connection or transaction. MoveSub chooses the MoveDataSub procedure instead of MoveData.
    ''' Both procedures receive all four level IDs of the source row and of the target row.
    ''' </summary>
    Public Function MoveData(ByVal FromAcc As AccWinData.dsAccounts.AccListRow, ByVal ToAcc As AccWinData.dsAccounts.AccListRow, ByVal MoveSub As Boolean) As Integer
        SecLog.SaveLog("Accounts MoveData From=" & FromAcc.Title & " To=" & ToAcc.Title)
        Dim MyCmd As New SqlClient.SqlCommand("MoveData", SharedData.MainConnection)
        If MoveSub Then MyCmd.CommandText = "MoveDataSub"
        MyCmd.CommandTimeout = MyCmd.Connection.ConnectionTimeout
        MyCmd.Parameters.Add("@TotalIDFrom", SqlDbType.BigInt, 0)
        MyCmd.Parameters.Add("@ControlIDFrom", SqlDbType.BigInt, 0)
        MyCmd.Parameters.Add("@DetailID1From", SqlDbType.BigInt, 0)
        MyCmd.Parameters.Add("@DetailID2From", SqlDbType.BigInt, 0)

        MyCmd.Parameters.Add("@TotalIDTo", SqlDbType.BigInt, 0)
        MyCmd.Parameters.Add("@ControlIDTo", SqlDbType.BigInt, 0)
        MyCmd.Parameters.Add("@DetailID1To", SqlDbType.BigInt, 0)
        MyCmd.Parameters.Add("@DetailID2To", SqlDbType.BigInt, 0)

        With FromAcc
            MyCmd.Parameters("@TotalIDFrom").Value = .TotalID
            MyCmd.Parameters("@ControlIDFrom").Value = .ControlID
            MyCmd.Parameters("@DetailID1From").Value = .DetailID1
            MyCmd.Parameters("@DetailID2From").Value = .DetailID2
        End With
        With ToAcc
            MyCmd.Parameters("@TotalIDTo").Value = .TotalID
            MyCmd.Parameters("@ControlIDTo").Value = .ControlID
            MyCmd.Parameters("@DetailID1To").Value = .DetailID1
            MyCmd.Parameters("@DetailID2To").Value = .DetailID2
        End With

        Dim Opened As Boolean = False
        If SharedData.MainConnection.State = ConnectionState.Closed Then
            SharedData.MainConnection.Open() : Opened = True
        End If
        ' Set before the call so that, if ExecuteScalar throws, the log line in Finally still
        ' reports 0.
        MoveData = 0
        Try
            ' Execute Percedure
            MyCmd.CommandType = CommandType.StoredProcedure
            ' The procedure's scalar result is returned as an Integer.
            MoveData = CInt(MyCmd.ExecuteScalar)
            MoveData = MoveData
        Finally
            If Opened Then SharedData.MainConnection.Close()
            ' The result is logged even when the procedure fails, because logging happens in
            ' Finally.
            SecLog.SaveLog("Document MoveData Result=" & MoveData.ToString)
        End Try
    End Function
    ''' <summary>
    ''' Searches the in-memory AccList, adding a condition only for IDs greater than 0. Because the
    ''' account's own row matches its filter, a child exists only when more than one row matches.
    ''' Example: TotalID 5 and ControlID 7 give "1=1 AND TotalID=5 AND ControlID=7"; a single match
    ''' is the control itself, so the result is False.
    ''' </summary>
    Public Shared Function HasChild(ByVal TotalID As Int64, ByVal ControlID As Int64, ByVal DetailID1 As Int64, ByVal DetailID2 As Int64, Optional ByVal SearchDB As Boolean = True) As Boolean
        If TotalID = 0 Then Return False
        Dim Selectit As String = "1=1"
        If TotalID > 0 Then Selectit = Selectit & " AND TotalID=" & TotalID
        If ControlID > 0 Then Selectit = Selectit & " AND ControlID=" & ControlID
        If DetailID1 > 0 Then Selectit = Selectit & " AND DetailID1=" & DetailID1
        ' Level-4 accounts never have children, so any positive DetailID2 returns False before any
        ' search.
        If DetailID2 > 0 Then Return False
        Dim Rows() As AccListRow = CType(SharedData.dsoAccounts.AccList.Select(Selectit), AccListRow())
        If Rows.Length > 0 Then
            Return Rows.Length > 1
        Else
            If SearchDB Then
                ' When AccList has no matching rows, the relation tables in SharedData.dsoAccounts
                ' are checked. The first zero ID decides the level: a zero ControlID means a
                ' total, so the check looks for any control linked to it.
                If ControlID = 0 Then Return SharedData.dsoAccounts.AccTotalControl.Select("TotalID=" & TotalID).Length > 0
                If DetailID1 = 0 Then Return SharedData.dsoAccounts.AccControlDetail.Select("ControlID=" & ControlID).Length > 0
                If DetailID2 = 0 Then Return SharedData.dsoAccounts.AccDetailDetail.Select("DetailID1=" & DetailID1).Length > 0
            End If
            Return False
        End If
    End Function
    ''' <summary>
    ''' A result of 0 means the account can be deleted. A positive result shows a message listing
    ''' where the account is used, from the Objects text. A negative result returns False without
    ''' any message.
    ''' </summary>
    Public Shared Function CanDelete(ByVal TotalID As Int64, ByVal ControlID As Int64, ByVal DetailID1 As Int64, ByVal DetailID2 As Int64, ByVal ForRelation As Boolean, ByVal FullSearch As Boolean) As Boolean
        Dim IsDeleteable As Integer
        Dim Objects As String
        IsDeleteable = IsAccountDeleteable(TotalID, ControlID, DetailID1, DetailID2, ForRelation, FullSearch, Objects)
        If IsDeleteable = 0 Then Return True
        If IsDeleteable > 0 Then FenletorLib.AzMsgBox.Show("این حساب قابل حذف نیست." & vbCrLf & "در محل‌های ذیل استفاده شده است:" & vbCrLf & Objects)
        Return False
    End Function
    ''' <summary>
    ''' Clears the target dataset and stores the options and dataset in shared fields for the helper
    ''' methods. It fills committees, totals, controls, details and the three relation tables from
    ''' Conn. When the detail tree is valid, it adds AccList rows depth-first (each total, then its
    ''' controls, detail-1s and detail-2s), joining codes with Common.CodeSeparator. Example: total
    ''' "1" and control "02" give "1" &amp; separator &amp; "02".
    ''' </summary>
    Public Shared Sub LoadAccList(ByVal dsLoadList As AccWinData.dsAccounts, ByVal Conn As SqlConnection, Optional ByVal FillValues As Boolean = False, Optional ByVal FillNoSpace As Boolean = False)
        Dim StartTime As Long = Now.Ticks
        dsLoadList.Clear()
        FillListValues = FillValues
        FillListNoSpace = FillNoSpace
        ' Must be set before IsDetailTreeValid and the Fill helpers run, because they read the
        ' dataset from this field rather than from a parameter.
        dsLoadedList = dsLoadList
        dsLoadList.AccList.Clear()
        dsLoadList.AccList.AcceptChanges()
        ' BeginLoadData suspends notifications, index maintenance and constraints while many rows
        ' are added; EndLoadData near the end restores them.
        dsLoadList.AccList.BeginLoadData()
        ' Per-document amounts are loaded only when FillValues is set. Otherwise FillListValues is
        ' False and the helpers never read dtDocValues.
        If FillValues Then
            dtDocValues = New AccWinData.dsDoc.AccValuesInDocsDataTable
            ' Each shared adapter is pointed at Conn only for its Fill and then pointed back at
            ' SharedData.MainConnection, so other users of the adapters keep the main connection.
            SharedData.daAccValuesInDocs.SelectCommand.Connection = Conn
            SharedData.daAccValuesInDocs.Fill(dtDocValues)
            SharedData.daAccValuesInDocs.SelectCommand.Connection = SharedData.MainConnection
        End If

        dsLoadList.AccTotalControl.Clear()
        dsLoadList.AccControlDetail.Clear()
        dsLoadList.AccDetailDetail.Clear()
        dsLoadList.AccCommittee.Clear()
        dsLoadList.AccWarehouseInfo.Clear()
        dsLoadList.AccPersonInfo.Clear()

        dsLoadList.AccTotal.Clear()

        dsLoadList.AccControl.Clear()
        dsLoadList.AccDetail.Clear()


        SharedData.daCommittee.SelectCommand.Connection = Conn
        SharedData.daCommittee.Fill(dsLoadedList.AccCommittee)
        SharedData.daCommittee.SelectCommand.Connection = SharedData.MainConnection

        SharedData.daTotal.SelectCommand.Connection = Conn
        SharedData.daTotal.Fill(dsLoadList.AccTotal)
        SharedData.daTotal.SelectCommand.Connection = SharedData.MainConnection

        SharedData.daControl.SelectCommand.Connection = Conn
        SharedData.daControl.Fill(dsLoadList.AccControl)
        SharedData.daControl.SelectCommand.Connection = SharedData.MainConnection

        SharedData.daDetail.SelectCommand.Connection = Conn
        SharedData.daDetail.Fill(dsLoadList.AccDetail)
        SharedData.daDetail.SelectCommand.Connection = SharedData.MainConnection

        SharedData.daTotalControl.SelectCommand.Connection = Conn
        SharedData.daTotalControl.Fill(dsLoadList.AccTotalControl)
        SharedData.daTotalControl.SelectCommand.Connection = SharedData.MainConnection

        SharedData.daControlDetail.SelectCommand.Connection = Conn
        SharedData.daControlDetail.Fill(dsLoadList.AccControlDetail)
        SharedData.daControlDetail.SelectCommand.Connection = SharedData.MainConnection

        SharedData.daDetailDetail.SelectCommand.Connection = Conn
        SharedData.daDetailDetail.Fill(dsLoadList.AccDetailDetail)
        SharedData.daDetailDetail.SelectCommand.Connection = SharedData.MainConnection

        ' These accumulators are passed ByRef down the tree. When SumUpInAccList is on, a total's
        ' SumCredit and SumDebit come back including the amounts of its descendants.
        Dim SumCredit As Decimal, SumDebit As Decimal
        ' If any level-4 link is too deep, no AccList rows are built, but EndLoadData and
        ' AcceptChanges still run, so the list is left empty.
        If IsDetailTreeValid() Then
            Dim NewRow As AccListRow
            Dim NewName As String
            For Each OneTotal As AccTotalRow In dsLoadList.AccTotal
                NewName = ""
                ' With FillNoSpace off, TitleNoSpace becomes an empty string. The field is written
                ' only when it is null or differs from the new value.
                If FillNoSpace Then NewName = FenletorLib.Language.RemoveSpace(OneTotal.Title)
                If OneTotal.IsTitleNoSpaceNull OrElse OneTotal.TitleNoSpace <> NewName Then OneTotal.TitleNoSpace = NewName

                With OneTotal
                    If FillValues Then SharedData.FindValues(dtDocValues, .ID, 0, 0, 0, SumDebit, SumCredit, True)
                    ' The row is added first so it appears before its children in AccList; the
                    ' committee columns come from the shared CommCode, CommTitle and CommType
                    ' fields.
                    NewRow = dsLoadList.AccList.AddAccListRow(.ID, 0, 0, 0, .Code.Trim, .Title.Trim, SumCredit, SumDebit, SumCredit, SumDebit, 0, 0, 0, 0, CommCode, CommTitle, CommType, True, 0, 0, False, .Type, .TitleNoSpace, "", 0.0, 0.0, 0.0, 0.0, .CreditType)
                    If Not NewRow Is Nothing Then
                        FillControlList(.Code.Trim, .Title.Trim, .ID, SumCredit, SumDebit, .Type)
                        ' SumCredit and SumDebit are written again after the children are
                        ' processed. Example: own credit 100 and controls with 30 and 20, with
                        ' SumUpInAccList on, give a SumCredit of 150, while the amounts passed
                        ' when the row was created stay as they were.
                        If FillListValues Then
                            NewRow.SumCredit = SumCredit
                            NewRow.SumDebit = SumDebit
                        End If
                    End If
                End With
            Next

            ' A second pass over every level's rows works out the remaining balances once all sums
            ' are final.
            If FillListValues Then
                For I As Integer = 0 To dsLoadList.AccList.Count - 1
                    NewRow = CType(dsLoadList.AccList.Rows(I), AccListRow)
                    ' When bit 1048576 of the current user's account access is clear, all amount
                    ' columns are zeroed, so the list shows no figures.
                    If (PublicValues.CurUser.Access.Account And 1048576) > 0 Then
                        ' Rows whose RemSumCredit is null are left unchanged.
                        If Not NewRow.IsRemSumCreditNull Then
                            ' Only the side that is larger keeps the difference. Example: Credit
                            ' 500 and Debit 200 give RemCredit 300 and RemDebit 0. Equal amounts
                            ' take the Else branch and give 0 on both sides.
                            If NewRow.Credit > NewRow.Debit Then
                                NewRow.RemDebit = 0
                                NewRow.RemCredit = NewRow.Credit - NewRow.Debit
                            Else
                                NewRow.RemDebit = NewRow.Debit - NewRow.Credit
                                NewRow.RemCredit = 0
                            End If

                            ' The same rule is applied to the accumulated sums.
                            If NewRow.SumCredit > NewRow.SumDebit Then
                                NewRow.RemSumDebit = 0
                                NewRow.RemSumCredit = NewRow.SumCredit - NewRow.SumDebit
                            Else
                                NewRow.RemSumDebit = NewRow.SumDebit - NewRow.SumCredit
                                NewRow.RemSumCredit = 0
                            End If
                        End If
                    Else
                        NewRow.Credit = 0
                        NewRow.Debit = 0
                        NewRow.RemDebit = 0
                        NewRow.RemCredit = 0
                        NewRow.RemSumDebit = 0
                        NewRow.RemSumCredit = 0
                        NewRow.SumDebit = 0
                        NewRow.SumCredit = 0
                    End If
                Next
            End If
        End If
        ' AcceptChanges after loading leaves AccList with no pending changes, so later edits can
        ' be told apart from the load.
        dsLoadList.AccList.EndLoadData()
        dsLoadList.AccList.AcceptChanges()
    End Sub
    ''' <summary>
    ''' Set by LoadAccList and read by IsDetailTreeValid and the three Fill helpers; every call to
    ''' LoadAccList overwrites them.
    ''' </summary>
    Private Shared dsLoadedList As AccWinData.dsAccounts
    Private Shared dtDocValues As AccWinData.dsDoc.AccValuesInDocsDataTable
    Private Shared FillListValues, FillListNoSpace As Boolean
    ''' <summary>
    ''' Copied into the committee columns of every AccList row the helpers add.
    ''' </summary>
    Private Shared CommCode As String = ""
    Private Shared CommTitle As String = ""
    Private Shared CommType As Integer = 0
    ''' <summary>
    ''' For one total, it finds its current links in AccTotalControl and looks up each control by
    ''' ID; a link whose control is missing is skipped. A control whose Type is below 0 takes its
    ''' parent's type, and that type is written back to the AccControl row. Children are added
    ''' before the control's sums are finalised.
    ''' </summary>
    Private Shared Sub FillControlList(ByVal ParentCode As String, ByVal ParentTitle As String, ByVal ParentID As Int64, ByRef SumCredit As Decimal, ByRef SumDebit As Decimal, ByVal UpperType As Integer)
        Dim MyControlRow As AccControlRow
        Dim ControlDebit As Decimal, ControlCredit As Decimal
        Dim NewRow As AccListRow
        Dim NewName As String

        Dim Rows() As DataRow = dsLoadedList.AccTotalControl.Select("TotalID=" & ParentID, "", DataViewRowState.CurrentRows)
        For Row As Integer = 0 To Rows.Length - 1
            Dim CurTotalControl As AccWinData.dsAccounts.AccTotalControlRow = CType(Rows(Row), AccWinData.dsAccounts.AccTotalControlRow)
            MyControlRow = dsLoadedList.AccControl.FindByID(CurTotalControl.ControlID)

            If Not MyControlRow Is Nothing Then
                With MyControlRow
                    NewName = ""
                    If FillListNoSpace Then NewName = FenletorLib.Language.RemoveSpace(.Title)
                    If .IsTitleNoSpaceNull OrElse .TitleNoSpace <> NewName Then .TitleNoSpace = NewName
                    ' Amounts are looked up from the total ID and the control ID, with the detail
                    ' IDs set to 0.
                    If FillListValues Then SharedData.FindValues(dtDocValues, ParentID, .ID, 0, 0, ControlDebit, ControlCredit, True)
                    If .Type < 0 Then .Type = UpperType
                    NewRow = dsLoadedList.AccList.AddAccListRow(ParentID, .ID, 0, 0, ParentCode & Common.CodeSeparator & .Code.Trim, .Title.Trim, ControlCredit, ControlDebit, ControlCredit, ControlDebit, 0, 0, 0, 0, CommCode, CommTitle, CommType, True, 0, 0, False, .Type, .TitleNoSpace, "", 0.0, 0.0, 0.0, 0.0, .CreditType)
                    If Not NewRow Is Nothing Then
                        ' ControlCredit and ControlDebit are passed ByRef so that the detail-1
                        ' children can add their amounts before the control row's sums are
                        ' written.
                        FillDetail1List(ParentCode & Common.CodeSeparator & .Code.Trim, NewRow.Title, ParentID, MyControlRow.ID, ControlCredit, ControlDebit, .Type)
                        If FillListValues Then
                            NewRow.SumCredit = ControlCredit
                            NewRow.SumDebit = ControlDebit
                            ' The parent's ByRef totals grow only when SumUpInAccList is on;
                            ' otherwise each level keeps only its own figures.
                            If SharedData.AppConfig.Global.SumUpInAccList Then
                                SumCredit += ControlCredit
                                SumDebit += ControlDebit
                            End If
                        End If
                    End If
                End With
            End If
        Next
    End Sub
    ''' <summary>
    ''' Same pattern one level down. It follows AccControlDetail links for a control, looks up each
    ''' detail, inherits the type when it is negative, adds the row, then lets FillDetail2List add
    ''' to Detail1Credit and Detail1Debit before writing the row's sums.
    ''' </summary>
    Private Shared Sub FillDetail1List(ByVal ParentCode As String, ByVal ParentTitle As String, ByVal TotalID As Int64, ByVal ParentID As Int64, ByRef SumCredit As Decimal, ByRef SumDebit As Decimal, ByVal UpperType As Integer)
        Dim MyDetailRow As AccDetailRow
        Dim Detail1Debit As Decimal, Detail1Credit As Decimal
        Dim NewRow As AccListRow
        Dim NewName As String

        Dim Rows() As DataRow = dsLoadedList.AccControlDetail.Select("ControlID=" & ParentID, "", DataViewRowState.CurrentRows)
        For Row As Integer = 0 To Rows.Length - 1
            Dim CurControlDetail As AccWinData.dsAccounts.AccControlDetailRow = CType(Rows(Row), AccWinData.dsAccounts.AccControlDetailRow)
            MyDetailRow = dsLoadedList.AccDetail.FindByID(CurControlDetail.DetailID)
            If Not MyDetailRow Is Nothing Then
                With MyDetailRow
                    NewName = ""
                    If FillListNoSpace Then NewName = FenletorLib.Language.RemoveSpace(.Title)
                    If .IsTitleNoSpaceNull OrElse .TitleNoSpace <> NewName Then .TitleNoSpace = NewName
                    ' Amounts are looked up from the total, control and detail-1 IDs, with
                    ' DetailID2 set to 0.
                    If FillListValues Then SharedData.FindValues(dtDocValues, TotalID, ParentID, .ID, 0, Detail1Debit, Detail1Credit, True)
                    If .Type < 0 Then .Type = UpperType
                    NewRow = dsLoadedList.AccList.AddAccListRow(TotalID, ParentID, .ID, 0, ParentCode & Common.CodeSeparator & .Code.Trim, .Title.Trim, Detail1Credit, Detail1Debit, Detail1Credit, Detail1Debit, 0, 0, 0, 0, CommCode, CommTitle, CommType, True, 0, 0, False, .Type, .TitleNoSpace, "", 0.0, 0.0, 0.0, 0.0, .CreditType)
                    If Not NewRow Is Nothing Then
                        FillDetail2List(ParentCode & Common.CodeSeparator & .Code.Trim, NewRow.Title, TotalID, ParentID, MyDetailRow.ID, Detail1Credit, Detail1Debit, .Type)
                        If FillListValues Then
                            NewRow.SumCredit = Detail1Credit
                            NewRow.SumDebit = Detail1Debit
                            If SharedData.AppConfig.Global.SumUpInAccList Then
                                SumCredit += Detail1Credit
                                SumDebit += Detail1Debit
                            End If
                        End If
                    End If
                End With
            End If
        Next

    End Sub

    ''' <summary>
    ''' This is the leaf level: rows are added without recursion, so there are no sums to rewrite
    ''' afterwards. Each row's amounts are added to the detail-1 parent only when FillListValues and
    ''' SumUpInAccList are both on.
    ''' </summary>
    Private Shared Sub FillDetail2List(ByVal ParentCode As String, ByVal ParentTitle As String, ByVal TotalID As Int64, ByVal ControlID As Int64, ByVal ParentID As Int64, ByRef SumCredit As Decimal, ByRef SumDebit As Decimal, ByVal UpperType As Integer)
        Dim MyDetailRow As AccDetailRow
        Dim Detail2Debit As Decimal, Detail2Credit As Decimal
        Dim NewName As String
        Dim Rows() As DataRow = dsLoadedList.AccDetailDetail.Select("DetailID1=" & ParentID, "", DataViewRowState.CurrentRows)
        For Row As Integer = 0 To Rows.Length - 1
            Dim CurDetailDetail As AccWinData.dsAccounts.AccDetailDetailRow = CType(Rows(Row), AccWinData.dsAccounts.AccDetailDetailRow)
            MyDetailRow = dsLoadedList.AccDetail.FindByID(CurDetailDetail.DetailID2)
            If Not MyDetailRow Is Nothing Then
                With MyDetailRow
                    NewName = ""
                    If FillListNoSpace Then NewName = FenletorLib.Language.RemoveSpace(.Title)
                    If .IsTitleNoSpaceNull OrElse .TitleNoSpace <> NewName Then .TitleNoSpace = NewName
                    ' All four IDs identify the amounts of a level-4 account.
                    If FillListValues Then SharedData.FindValues(dtDocValues, TotalID, ControlID, ParentID, .ID, Detail2Debit, Detail2Credit, True)
                    If .Type < 0 Then .Type = UpperType
                    ' The returned row is not kept because nothing is added beneath this level.
                    dsLoadedList.AccList.AddAccListRow(TotalID, ControlID, ParentID, .ID, ParentCode & Common.CodeSeparator & .Code.Trim, .Title.Trim, Detail2Credit, Detail2Debit, Detail2Credit, Detail2Debit, 0, 0, 0, 0, CommCode, CommTitle, CommType, True, 0, 0, False, .Type, .TitleNoSpace, "", 0.0, 0.0, 0.0, 0.0, .CreditType)
                    If FillListValues AndAlso SharedData.AppConfig.Global.SumUpInAccList Then
                        SumCredit += Detail2Credit
                        SumDebit += Detail2Debit
                    End If
                End With
            End If
        Next
    End Sub

    ''' <summary>
    ''' Runs on this instance's connection and transaction. With LoadOption.Upsert, rows whose key
    ''' matches an existing row update its current values, and rows with new keys are added.
    ''' </summary>
    Public Sub FillByID(ByRef dt As AccWinData.dsAccounts.AccPersonInfoDataTable, ByVal Type As Integer, ByVal AccID As Int64)
        Dim myCmd As New SqlClient.SqlCommand("", myConnection)
        myCmd.CommandTimeout = myCmd.Connection.ConnectionTimeout
        ' SqlClient requires a command to carry the connection's pending transaction, so LockTrans
        ' must be set whenever a borrowed transaction exists.
        myCmd.Transaction = LockTrans
        Try
            ' OpenConn and CloseConn are paired through Finally, so a connection that was already
            ' open stays open and one opened here is closed even after an error.
            OpenConn()
            myCmd.CommandText = "SELECT * FROM AccPersonInfo WITH(NOLOCK) WHERE Type=@Type AND AccID=@AccID"
            myCmd.Parameters.Add("@Type", SqlDbType.Int).Value = Type
            myCmd.Parameters.Add("@AccID", SqlDbType.BigInt).Value = AccID
            dt.Load(myCmd.ExecuteReader, LoadOption.Upsert)
        Finally
            CloseConn()
        End Try
    End Sub


    ''' <summary>
    ''' For every level-4 link, asks PublicValues.FindMaxDetailDepth about the child. A depth of 100
    ''' or more counts as invalid. The check stops at the first bad link, shows a message naming
    ''' both IDs and returns False.
    ''' </summary>
    Private Shared Function IsDetailTreeValid(Optional ByVal ShowMessage As Boolean = True) As Boolean
        For Each ChildRow As AccDetailDetailRow In dsLoadedList.AccDetailDetail
            If PublicValues.FindMaxDetailDepth(ChildRow.DetailID2) >= 100 Then
                FenletorLib.AzMsgBox.Show("ارتباط غیر قابل قبول " & ChildRow.DetailID1 & " به " & ChildRow.DetailID2)
                Return False
            End If
        Next
        Return True
    End Function
End Class
