Imports AccWin.AccTools
Imports FenletorLib

Partial Public Class SellFactor
    Implements IDisposable

#Region "Declarations"
    ''' <summary>
    ''' Transaction that commands join only when they run on a connection that was already open. It
    ''' comes from the caller in the borrowing constructor. Clear rolls it back only when this
    ''' object owns the connection.
    ''' </summary>
    Private LockTrans As SqlClient.SqlTransaction
    Private myConnection As SqlClient.SqlConnection
    Private Const MyIsolation As System.Data.IsolationLevel = IsolationLevel.ReadCommitted
    ''' <summary>
    ''' TransIsMyOwn is True only for the parameterless constructor, where this object owns the
    ''' connection and may roll back, close and dispose it. ConnIsOpen is one shared field rewritten
    ''' by every OpenConn call, so each method must pair its OpenConn with its own CloseConn.
    ''' </summary>
    Private TransIsMyOwn, ConnIsOpen As Boolean
#End Region

#Region " IDisposable Support "
    Protected disposed As Boolean = False

    ''' <summary>
    ''' Standard dispose pattern. The disposed flag makes repeat calls do nothing, and the flag is
    ''' set even on the non-disposing path. A borrowed connection is never disposed here; only an
    ''' owned one is.
    ''' </summary>
    Protected Overridable Overloads Sub Dispose(ByVal disposing As Boolean)
        If Not Me.disposed Then
            If disposing Then
                Clear()
                If TransIsMyOwn Then myConnection.Dispose()
            End If
        End If
        Me.disposed = True
    End Sub

    Public Overloads Sub Dispose() Implements IDisposable.Dispose
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region

    ''' <summary>
    ''' Releases only resources this object owns. A transaction that has already been committed or
    ''' rolled back reports a Nothing Connection and is skipped. A borrowed transaction and
    ''' connection are left exactly as the caller had them.
    ''' </summary>
    Public Sub Clear()
        If TransIsMyOwn Then
            If LockTrans Is Nothing = False Then
                If LockTrans.Connection Is Nothing = False Then
                    LockTrans.Rollback()
                    LockTrans.Dispose()
                    LockTrans = Nothing
                End If
            End If
            If myConnection.State = ConnectionState.Open Then myConnection.Close()
        End If
    End Sub

    ''' <summary>
    ''' Owning mode: the connection comes from the shared tools, and no transaction is attached yet.
    ''' </summary>
    Public Sub New()
        myConnection = AccTools.PublicValues.GetConnection(240)
        TransIsMyOwn = True
    End Sub

    ''' <summary>
    ''' Borrowing mode: commands join the caller's transaction, and Clear and Dispose leave both
    ''' objects untouched.
    ''' </summary>
    Public Sub New(ByVal Trans As SqlClient.SqlTransaction, ByVal Conn As SqlClient.SqlConnection)
        LockTrans = Trans
        myConnection = Conn
        TransIsMyOwn = False
    End Sub

    Public ReadOnly Property Connection() As SqlClient.SqlConnection
        Get
            Return myConnection
        End Get
    End Property

    Public ReadOnly Property Transaction() As SqlClient.SqlTransaction
        Get
            Return LockTrans
        End Get
    End Property

#Region "Open&CloseConnection"
    ''' <summary>
    ''' Returns True when the connection was already open, which every caller takes as the signal to
    ''' attach LockTrans. When the connection was closed, it opens it and returns False, so commands
    ''' then run with no transaction, and CloseConn will close it again afterwards.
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

    ''' <summary>
    ''' Closes only a connection that the last OpenConn opened itself, so a caller's open connection
    ''' and pending transaction survive the call.
    ''' </summary>
    Private Sub CloseConn()
        If ConnIsOpen = False Then myConnection.Close()
    End Sub
#End Region

#Region "Wait"

    ''' <summary>
    ''' Filter is appended as raw SQL after WHERE, and an empty or all-blank filter counts every
    ''' row. NOLOCK reads uncommitted rows, so the count can include rows still inside other
    ''' transactions. A null result yields 0.
    ''' </summary>
    Public Function GetCount(Optional ByVal Filter As String = "") As Integer
        Using Command As New SqlClient.SqlCommand("SELECT Count(*) FROM AccSellFactor WITH(NOLOCK)", myConnection)
            Command.CommandTimeout = Command.Connection.ConnectionTimeout
            If Filter.Trim <> String.Empty Then
                Command.CommandText += " WHERE " & Filter
            End If
            If OpenConn() Then Command.Transaction = LockTrans
            Try
                Dim Val As Object
                Val = Command.ExecuteScalar()
                If Val Is Nothing OrElse Val Is DBNull.Value Then
                    Return 0
                Else
                    Return CType(Val, Integer)
                End If
            Finally
                CloseConn()
            End Try
        End Using
    End Function

    ''' <summary>
    ''' Only the first row is read. The ByRef outputs keep their incoming values when no truck has
    ''' this ID, and False is returned. Reader ordinals follow the SELECT list, not the parameter
    ''' order: column 0 (the id) is skipped, BuyTime is read at 5 and SellType at 6.
    ''' </summary>
    Public Function GetTrucksDateAndNumber(ID As Long, ByRef TruckNo As String, ByRef TruckDate As Date, ByRef OrderDate As Date, ByRef SellTime As Integer, ByRef SellType As Integer, ByRef BuyTime As Integer, ByRef BuyType As Integer) As Boolean
        Dim SelectStr As String = "SELECT trucks.id, Trucks.TruckNo, Main.OrderDate, Trucks.Date as TruckDate, Main.SellTime, Main.BuyTime, Main.SellType, Main.BuyType " &
                                  "FROM dbo.AccSellFactor as Main INNER JOIN dbo.AccSellFactorTrucks as Trucks ON Main.ID = Trucks.SellFactorID where Trucks.id =" & ID
        Using Command As New SqlClient.SqlCommand(SelectStr, myConnection)
            Command.CommandTimeout = Command.Connection.ConnectionTimeout
            If OpenConn() Then Command.Transaction = LockTrans
            Try

                Using DataReader As SqlClient.SqlDataReader = Command.ExecuteReader(CommandBehavior.SingleResult)
                If DataReader.Read Then
                    ' GetString and GetDateTime throw on a database NULL, so a matched row with an
                    ' empty TruckNo or date raises instead of returning False.
                    TruckNo = DataReader.GetString(1)
                    OrderDate = DataReader.GetDateTime(2)
                    TruckDate = DataReader.GetDateTime(3)
                    SellTime = DataReader.GetInt32(4)
                    BuyTime = DataReader.GetInt32(5)
                    SellType = DataReader.GetInt32(6)
                    BuyType = DataReader.GetInt32(7)
                    DataReader.Close()
                    Return True
                Else
                    DataReader.Close()
                    Return False
                End If
                End Using
            Finally
                CloseConn()
            End Try
        End Using
    End Function

    ''' <summary>
    ''' Same pattern as GetCount, but over the truck rows. Filter is raw SQL, and a blank filter
    ''' counts every truck.
    ''' </summary>
    Public Function GetTrucksCount(Optional ByVal Filter As String = "") As Integer
        Using Command As New SqlClient.SqlCommand("SELECT Count(*) FROM AccSellFactorTrucks WITH(NOLOCK)", myConnection)
            Command.CommandTimeout = Command.Connection.ConnectionTimeout
            If Filter.Trim <> String.Empty Then
                Command.CommandText += " WHERE " & Filter
            End If
            If OpenConn() Then Command.Transaction = LockTrans
            Try
                Dim Val As Object
                Val = Command.ExecuteScalar()
                If Val Is Nothing OrElse Val Is DBNull.Value Then
                    Return 0
                Else
                    Return CType(Val, Integer)
                End If
            Finally
                CloseConn()
            End Try
        End Using
    End Function

    ''' <summary>
    ''' Counts rows of the undocumented-trucks view, with the same raw-filter and zero-on-null rules
    ''' as GetCount.
    ''' </summary>
    Public Function GetUnDocumentedTrucksCount(Optional ByVal Filter As String = "") As Integer
        Using Command As New SqlClient.SqlCommand("SELECT Count(*) FROM ViwSellFactorTrucksUnDocumented WITH(NOLOCK)", myConnection)
            Command.CommandTimeout = Command.Connection.ConnectionTimeout
            If Filter.Trim <> String.Empty Then
                Command.CommandText += " WHERE " & Filter
            End If
            If OpenConn() Then Command.Transaction = LockTrans
            Try
                Dim Val As Object
                Val = Command.ExecuteScalar()
                If Val Is Nothing OrElse Val Is DBNull.Value Then
                    Return 0
                Else
                    Return CType(Val, Integer)
                End If
            Finally
                CloseConn()
            End Try
        End Using
    End Function
    ''' <summary>
    ''' The filter string selects factors whose ID appears as a SellFactorID in the
    ''' undocumented-trucks view.
    ''' </summary>
    Public Function GetUnDocumented() As AccWinData.dsDoc.AccSellFactorRow()
        Return [Select]("ID IN (SELECT SellFactorID FROM ViwSellFactorTrucksUnDocumented WITH(NOLOCK))")
    End Function

    ''' <summary>
    ''' Sets bit 0 of the truck's Flags and stamps ReportDate. Returns False when the truck row is
    ''' not found, or when any error occurs after it has been shown and reported.
    ''' </summary>
    Public Function SetPrintFlag(ByVal TruckID As Long) As Boolean
        Using Command As New SqlClient.SqlCommand(String.Empty, myConnection)
            Command.CommandTimeout = Command.Connection.ConnectionTimeout
            If OpenConn() Then Command.Transaction = LockTrans
            Try
                Dim Val As Object
                ' Inside the caller's transaction, READPAST skips rows locked by other sessions,
                ' so a locked truck counts as missing and no update is attempted. Outside a
                ' transaction, NOLOCK sees the row regardless.
                If ConnIsOpen Then
                    Command.CommandText = "SELECT ID FROM AccSellFactorTrucks WITH(READPAST) WHERE ID=" & CStr(TruckID)
                Else
                    Command.CommandText = "SELECT ID FROM AccSellFactorTrucks WITH(NOLOCK) WHERE ID=" & CStr(TruckID)
                End If
                Val = Command.ExecuteScalar()
                If Val Is Nothing OrElse Val Is DBNull.Value Then Return False
                ' Example: Flags 6 becomes 6|1 = 7. A NULL Flags gives NULL|1 = NULL, which
                ' COALESCE turns into 1. Running it twice leaves the bit set.
                Command.CommandText = "UPDATE AccSellFactorTrucks SET Flags=COALESCE(Flags|1,1), ReportDate=GetDate() WHERE ID=" & CStr(TruckID)
                Val = Command.ExecuteNonQuery()
                Return True
            Catch ex As Exception
                azExceptionShow.Show(ex, String.Empty, String.Empty)
                Common.ReportErrors(ex, "", True)
                Return False
            Finally
                CloseConn()
            End Try
        End Using
    End Function

    ''' <summary>
    ''' Mirror of SetPrintFlag. It clears bit 0 instead of setting it, with the same lookup,
    ''' locking-hint and error rules.
    ''' </summary>
    Public Function ResetPrintFlag(ByVal TruckID As Long) As Boolean
        Using Command As New SqlClient.SqlCommand(String.Empty, myConnection)
            Command.CommandTimeout = Command.Connection.ConnectionTimeout
            If OpenConn() Then Command.Transaction = LockTrans
            Try
                Dim Val As Object
                If ConnIsOpen Then
                    Command.CommandText = "SELECT ID FROM AccSellFactorTrucks WITH(READPAST) WHERE ID=" & CStr(TruckID)
                Else
                    Command.CommandText = "SELECT ID FROM AccSellFactorTrucks WITH(NOLOCK) WHERE ID=" & CStr(TruckID)
                End If
                Val = Command.ExecuteScalar()
                If Val Is Nothing OrElse Val Is DBNull.Value Then Return False
                ' Example: Flags 7 becomes 7 & ~1 = 6. A NULL Flags becomes 0, not NULL.
                Command.CommandText = "UPDATE AccSellFactorTrucks SET Flags=COALESCE(Flags & ~1,0), ReportDate=GetDate() WHERE ID=" & CStr(TruckID)
                Val = Command.ExecuteNonQuery()
                Return True
            Catch ex As Exception
                azExceptionShow.Show(ex, String.Empty, String.Empty)
                Common.ReportErrors(ex, "", True)
                Return False
            Finally
                CloseConn()
            End Try
        End Using
    End Function

    ''' <summary>
    ''' Increments PrintCount, and on a factor's first print also records when and by whom it was
    ''' sent. A NULL PrintCount or a missing row returns False without updating.
    ''' </summary>
    Public Function AddPrintCount(ByVal ID As Long, Barbari As String) As Boolean
        Using Command As New SqlClient.SqlCommand(String.Empty, myConnection)
            Command.CommandTimeout = Command.Connection.ConnectionTimeout
            If OpenConn() Then Command.Transaction = LockTrans
            Try
                Dim Val As Object
                If ConnIsOpen Then
                    Command.CommandText = "SELECT PrintCount FROM AccSellFactor WITH(READPAST) WHERE ID=" & CStr(ID)
                Else
                    Command.CommandText = "SELECT PrintCount FROM AccSellFactor WITH(NOLOCK) WHERE ID=" & CStr(ID)
                End If
                Val = Command.ExecuteScalar()
                If Val Is Nothing OrElse Val Is DBNull.Value Then Return False
                Command.CommandText = "UPDATE AccSellFactor SET PrintCount=PrintCount+1 "
                ' Only a count of zero or less (the first print) stamps SendDate and Sender. Later
                ' prints keep the original sender. Example: PrintCount 0 becomes 1 and is stamped;
                ' PrintCount 1 becomes 2 and is not.
                If CInt(Val) <= 0 Then Command.CommandText &= ", SendDate=GetDate(), Sender=" & CStr(PublicValues.CurUser.ID)
                ' Barbari is bound as a parameter and only written when non-empty, so passing an
                ' empty string keeps the stored value.
                If Barbari.Length > 0 Then
                    Command.CommandText &= ", Barbari=@Barbari"
                    Command.Parameters.AddWithValue("@Barbari", Barbari)
                End If
                Command.CommandText &= " WHERE ID=" & CStr(ID)
                Val = Command.ExecuteNonQuery()
                Return True
            Catch ex As Exception
                azExceptionShow.Show(ex, String.Empty, String.Empty)
                Common.ReportErrors(ex, "", True)
                Return False
            Finally
                CloseConn()
            End Try
        End Using
    End Function

    ''' <summary>
    ''' Loads every factor and truck into a throwaway dataset with constraints off, so truck rows
    ''' are accepted in any order. It then closes the connection before the recalculation overload
    ''' does its work and saves. Returns that overload's changed-row count.
    ''' </summary>
    Public Function SetAllStatus(ByVal Silent As Boolean)
        Dim tmpDS As New AccWinData.dsDoc
        Using Command As New SqlClient.SqlCommand(String.Empty, myConnection)
            Command.CommandTimeout = Command.Connection.ConnectionTimeout
            If OpenConn() Then Command.Transaction = LockTrans
            Try
                tmpDS.AccSellFactorTrucks.Clear()
                tmpDS.AccSellFactor.Clear()
                tmpDS.EnforceConstraints = False
                Command.CommandText = "SELECT * FROM AccSellFactor WITH (NOLOCK) order by Number"
                tmpDS.AccSellFactor.Load(Command.ExecuteReader, LoadOption.OverwriteChanges)

                ' The batch first resets negative docheaderid values to 0 in the database. The
                ' UPDATE produces no result set, so the reader's rows come from the SELECT that
                ' follows it. Trucks are therefore loaded already reset.
                Command.CommandText = "update AccSellFactortrucks set docheaderid=0  where docheaderid<0;" &
                                      "SELECT * FROM AccSellFactorTrucks WITH (NOLOCK) ORDER BY SellFactorID, ID"
                tmpDS.AccSellFactorTrucks.Load(Command.ExecuteReader, LoadOption.OverwriteChanges)

            Finally
                CloseConn()
            End Try
            Dim CountChanged As Integer = SetAllStatus(tmpDS, Silent)
            tmpDS.Clear()
            Return CountChanged
        End Using
    End Function

    ''' <summary>
    ''' For each active factor, sums its trucks' Weigh and classifies the result into exactly one of
    ''' ControlA, ControlB or ControlC. It then saves the dataset through Save. Returns the number
    ''' of factor rows in Modified state after classification, not a number of trucks.
    ''' </summary>
    Public Function SetAllStatus(ByVal ds As AccWinData.dsDoc, ByVal Silent As Boolean)
        Dim TrucksCount As Integer = 0
        Dim iCount As Integer = 0
        Try
            FenletorLib.WaitMessage.Show("در حال بررسی ...", "")
            For Each row As AccWinData.dsDoc.AccSellFactorRow In ds.AccSellFactor
                ' Cancelled factors (ControlD, set by SetCancelSate) and factors with Flags bit 3
                ' (value 8) keep their current status and are not counted.
                If row.ControlD OrElse (row.Flags And 8L) = 8L Then Continue For
                iCount = 0
                Dim TotalWeigh As Decimal = 0
                Dim SanadWeigh As Decimal
                Dim Trucks() As AccWinData.dsDoc.AccSellFactorTrucksRow = row.GetAccSellFactorTrucksRows()
                For Each rowTrucks As AccWinData.dsDoc.AccSellFactorTrucksRow In Trucks
                    TotalWeigh += rowTrucks.Weigh
                Next

                ' SanadWeigh is the weight beyond what was requested. Example: Request 10 and
                ' UnitMultiply 1000 give 10000 requested; trucks totalling 9800 give SanadWeigh
                ' -200.
                SanadWeigh = TotalWeigh - (row.Request * AccTools.SharedData.AppConfig.Company.SellFactor.UnitMultiply)
                ' With no truck weight or no request, iCount stays 0 and the factor gets ControlA.
                ' Otherwise it starts at 1 (ControlB), and only the automatic settings can raise
                ' it to 2.
                If TotalWeigh > 0 AndAlso row.Request > 0 Then
                    iCount = 1
                    With AccTools.SharedData.AppConfig.Company.SellFactor
                        If .Automatic Then
                            Dim Value As Boolean = .ValueFrom <= SanadWeigh AndAlso Not SanadWeigh > .ValueTo
                            ' The difference as a percentage of the requested weight. Example:
                            ' -200 / 10000 * 100 = -2. Request > 0 has already been checked above.
                            Dim Weigh As Decimal = (SanadWeigh / (row.Request * AccTools.SharedData.AppConfig.Company.SellFactor.UnitMultiply)) * 100
                            Dim Percent As Boolean = .PercentFrom <= Weigh AndAlso Not Weigh > .PercentTo
                            ' Condition 1 tests only the weight range, 2 only the percent range, 3
                            ' requires both and 4 either. Any other value leaves iCount at 1.
                            ' Example: with the range -500..500 and condition 1, SanadWeigh -200
                            ' gives 2.
                            Select Case .Conditions
                                Case 1
                                    If Value Then iCount = 2
                                Case 2
                                    If Percent Then iCount = 2
                                Case 3
                                    If Value Then
                                        If Percent Then iCount = 2
                                    End If
                                Case 4
                                    If Value OrElse Percent Then iCount = 2
                            End Select
                            ' An overweight factor is promoted to ControlC even when the range
                            ' test failed, but only in automatic mode. Example: trucks 10300
                            ' against 10000 requested give ControlC. Trucks of 9800 stay ControlB
                            ' if their range test failed.
                            If iCount = 1 AndAlso TotalWeigh > row.Request * AccTools.SharedData.AppConfig.Company.SellFactor.UnitMultiply Then
                                iCount = 2
                            End If
                        End If
                    End With
                End If
                ' Each flag is written only when it differs, so a factor whose status is unchanged
                ' keeps its RowState. The Modified count below then reflects real changes, plus
                ' rows that were already modified before this pass.
                Select Case iCount
                    Case 0
                        If row.ControlA = False Then row.ControlA = True
                        If row.ControlB = True Then row.ControlB = False
                        If row.ControlC = True Then row.ControlC = False
                    Case 1
                        If row.ControlB = False Then row.ControlB = True
                        If row.ControlA = True Then row.ControlA = False
                        If row.ControlC = True Then row.ControlC = False
                    Case 2
                        If row.ControlC = False Then row.ControlC = True
                        If row.ControlB = True Then row.ControlB = False
                        If row.ControlA = True Then row.ControlA = False
                End Select

                If row.RowState = DataRowState.Modified Then TrucksCount += 1

            Next
            Me.Save(ds, False, Silent, True)
        Finally
            ' The wait message is hidden even when the loop or the save throws. The exception
            ' still propagates to the caller.
            FenletorLib.WaitMessage.Hide()
        End Try
        Return TrucksCount
    End Function
    ''' <summary>
    ''' Marks the factor cancelled by clearing ControlA, B and C and setting ControlD with a
    ''' CancelDate. This makes SetAllStatus skip it from then on. Unlike the print-flag methods,
    ''' errors are not caught here and reach the caller.
    ''' </summary>
    Public Function SetCancelSate(ByVal ID As Long) As Boolean
        Using Command As New SqlClient.SqlCommand(String.Empty, myConnection)
            Command.CommandTimeout = Command.Connection.ConnectionTimeout
            If OpenConn() Then Command.Transaction = LockTrans
            Try
                Dim Val As Object
                ' As in SetPrintFlag, READPAST inside the caller's transaction treats a row locked
                ' elsewhere as missing, so the method returns False.
                If ConnIsOpen Then
                    Command.CommandText = "SELECT ID FROM AccSellFactor WITH(READPAST) WHERE ID=" & CStr(ID)
                Else
                    Command.CommandText = "SELECT ID FROM AccSellFactor WITH(NOLOCK) WHERE ID=" & CStr(ID)
                End If
                Val = Command.ExecuteScalar()
                If Val Is Nothing OrElse Val Is DBNull.Value Then Return False
                'کنسل کردن قبض
                Command.CommandText = "UPDATE AccSellFactor SET ControlA=0,ControlB=0,ControlC=0,ControlD=1, CancelDate=GetDate() WHERE ID=" & CStr(ID)
                Val = Command.ExecuteNonQuery()
                Return True
            Finally
                CloseConn()
            End Try
        End Using
    End Function

    ''' <summary>
    ''' Runs on the shared main connection, not this instance's connection, and never joins
    ''' LockTrans. It opens the connection only when it is Closed and closes only what it opened.
    ''' Returns the affected-row count.
    ''' </summary>
    Private Shared Function ExecuteSQL(ByVal SQLCmd As String) As Integer
        Using Command As New SqlClient.SqlCommand(SQLCmd, SharedData.MainConnection)
            Command.CommandTimeout = Command.Connection.ConnectionTimeout
            Dim IsConnOpened As Boolean = False
            If SharedData.MainConnection.State = ConnectionState.Closed Then
                SharedData.MainConnection.Open()
                IsConnOpened = True
            End If
            Try
                Return Command.ExecuteNonQuery()
            Finally
                If IsConnOpened Then SharedData.MainConnection.Close()
            End Try
        End Using
    End Function

    ''' <summary>
    ''' Factor numbers are matched with BETWEEN, so both bounds are included. First, trucks of those
    ''' factors are unlinked from their document items. Then the document items of relation types 1,
    ''' 2 and 21 that point at those trucks are deleted. Only the second statement's row count is
    ''' returned.
    ''' </summary>
    Public Shared Function DeleteDocs(ByVal FactorFrom As Long, ByVal FactorTo As Long) As Integer
        ExecuteSQL("Update AccSellFactorTrucks set DocItemID=0, DocItemRelationID=0 where DocItemID<>0 and SellFactorID in (Select ID from AccSellFactor WITH(NOLOCK) where Number Between " & CStr(FactorFrom) & " and " & CStr(FactorTo) & " )")
        ' The two statements run as separate calls with no enclosing transaction. If this delete
        ' fails, the unlinking done by the first statement stays in place.
        Return ExecuteSQL("delete AccDocItem where RelationTable in (1,2,21) and RelationTableID in (Select ID from AccSellFactorTrucks WITH(NOLOCK) where SellFactorID in (Select ID from AccSellFactor WITH(NOLOCK) where Number Between " & CStr(FactorFrom) & " and " & CStr(FactorTo) & " ))")
    End Function

    ''' <summary>
    ''' TableName and FieldName go straight into the SQL text, so they must be valid identifiers. A
    ''' NULL field value returns an empty string.
    ''' </summary>
    Public Function FindValueByID(ByVal ID As Long, TableName As String, FieldName As String) As String
        Using Command As New SqlClient.SqlCommand(String.Empty, myConnection)
            Command.CommandTimeout = Command.Connection.ConnectionTimeout
            Using EmptyDS As New AccWinData.dsDoc
                If OpenConn() Then Command.Transaction = LockTrans
                Try
                    Command.CommandText = "SELECT " & FieldName & " FROM " & TableName & " WITH(NOLOCK) WHERE ID=" & CStr(ID)
                    Dim Val As Object = Command.ExecuteScalar()
                    If Val Is DBNull.Value Then Return String.Empty
                    Return CStr(Val)
                Finally
                    CloseConn()
                End Try
            End Using
        End Using
    End Function

#End Region

#Region "Select"

    ''' <summary>
    ''' Appends the factor, its trucks and its truck-view rows to ds. OverwriteChanges replaces any
    ''' rows with matching keys, discarding pending edits to them. Rows of other factors already in
    ''' ds are kept.
    ''' </summary>
    Public Sub FindByID(ByVal ID As Long, ByVal ds As AccWinData.dsDoc)
        Using Command As New SqlClient.SqlCommand(String.Empty, myConnection)
            Command.CommandTimeout = Command.Connection.ConnectionTimeout
            If OpenConn() Then Command.Transaction = LockTrans
            Try
                Command.CommandText = "SELECT * FROM AccSellFactor WITH(NOLOCK) WHERE ID=" & CStr(ID)
                ds.AccSellFactor.Load(Command.ExecuteReader, LoadOption.OverwriteChanges)

                Command.CommandText = "SELECT * FROM AccSellFactorTrucks WITH(NOLOCK) WHERE SellFactorID=" & CStr(ID)
                ds.AccSellFactorTrucks.Load(Command.ExecuteReader, LoadOption.OverwriteChanges)

                Command.CommandText = "SELECT * FROM AccSellFactorTrucksView WITH(NOLOCK) WHERE SellFactorID=" & CStr(ID)
                ds.AccSellFactorTrucksView.Load(Command.ExecuteReader, LoadOption.OverwriteChanges)
            Finally
                CloseConn()
            End Try
        End Using
    End Sub

    ''' <summary>
    ''' Always passes False as the final FillByID argument, unlike FindByNumber, which forwards the
    ''' caller's Clear.
    ''' </summary>
    Public Sub FillByTakhsis(ByVal BTakhsis As String, ByVal ds As AccWinData.dsDoc)
        FillByID(GetIDByTakhsis(BTakhsis), ds, False, False)
    End Sub

    Public Sub FindByNumber(ByVal Number As Integer, ByVal ds As AccWinData.dsDoc, ByVal Clear As Boolean)
        FillByID(GetIDByNumber(Number), ds, False, Clear)
    End Sub

    ''' <summary>
    ''' Like FindByID but keyed by factor Number. If several factors share the number, all of them
    ''' and their trucks are loaded. Nothing already in ds is removed.
    ''' </summary>
    Public Sub AddByNumber(ByVal Number As Integer, ByVal ds As AccWinData.dsDoc)
        Using Command As New SqlClient.SqlCommand(String.Empty, myConnection)
            Command.CommandTimeout = Command.Connection.ConnectionTimeout
            If OpenConn() Then Command.Transaction = LockTrans
            Try
                Command.CommandText = "SELECT * FROM AccSellFactor WITH(NOLOCK) WHERE Number=" & CStr(Number)
                ds.AccSellFactor.Load(Command.ExecuteReader, LoadOption.OverwriteChanges)
                Command.CommandText = "SELECT * FROM AccSellFactorTrucks WITH(NOLOCK) WHERE SellFactorID in (SELECT ID FROM AccSellFactor WITH(NOLOCK) WHERE Number=" & CStr(Number) & ")"
                ds.AccSellFactorTrucks.Load(Command.ExecuteReader, LoadOption.OverwriteChanges)
                Command.CommandText = "SELECT * FROM AccSellFactorTrucksView WITH(NOLOCK) WHERE SellFactorID in (SELECT ID FROM AccSellFactor WITH(NOLOCK) WHERE Number=" & CStr(Number) & ")"
                ds.AccSellFactorTrucksView.Load(Command.ExecuteReader, LoadOption.OverwriteChanges)
            Finally
                CloseConn()
            End Try
        End Using
    End Sub

#End Region

    Private dtEmailAddressTempTable As AccWinData.dsReports2.ViwAccSellFactorDataTable = Nothing, StartupPath As String

    Private InfoRow As AccWinData.dsAccounts.AccWarehouseInfoRow = Nothing
    Friend OrderTableAdapter As AccWinData.OrderToEmaniDataSetTableAdapters.orderTableAdapter = Nothing

End Class
