' Reads and writes ship records in AccSellFactorShip, together with their truck rows in
' AccSellFactorTrucks, through a connection the object either creates or is given. Read methods
' open the connection only when it is closed, close it only if they opened it, and enlist their
' commands in LockTrans when it was already open. FillByID with Lock starts LockTrans and rewrites
' the loaded row so the database holds a row lock, which IsLocked in another session detects. Save
' or UpdateMain commits that transaction, while Clear and Dispose roll it back. Shared helpers
' fill display columns, bind a ship combo box and pick a ship by account IDs.
Imports System.Data.SqlClient
Imports FenletorLib
Imports AccWin.AccTools

Public Class SellFactorShip
    Implements IDisposable

    ''' <summary>
    ''' Transaction that holds the row lock taken by FillByID, or one started by Save; Nothing when
    ''' no lock is held. Each path that ends it also sets it back to Nothing, which the Nothing
    ''' checks elsewhere rely on.
    ''' </summary>
    Private LockTrans As SqlTransaction
    ''' <summary>
    ''' Set True by both constructors; FillByID starts its own lock transaction only while it is
    ''' True.
    ''' </summary>
    Private TransIsMyOwn As Boolean
    Const MyIsolation = IsolationLevel.ReadCommitted
    ''' <summary>
    ''' True when the constructor created the connection; only then do Clear and Dispose close or
    ''' dispose it.
    ''' </summary>
    Private ConnIsMine As Boolean = True

#Region "Dispose"
    Protected disposed As Boolean = False ' To detect redundant calls

    ' Dispose(disposing As Boolean) executes in two distinct scenarios.
    ' If disposing equals true, the method has been called directly
    ' or indirectly by a user's code. Managed and unmanaged resources
    ' can be disposed.
    ' If disposing equals false, the method has been called by the 
    ' runtime from inside the finalizer and you should not reference 
    ' other objects. Only unmanaged resources can be disposed.
    Protected Overridable Sub Dispose(disposing As Boolean)
        ' Check to see if Dispose has already been called.
        If Not Me.disposed Then
            ' If disposing equals true, dispose all managed 
            ' and unmanaged resources.
            If disposing Then
                ' Clear runs first so that a pending lock transaction is rolled back and released
                ' before the owned connection is disposed.
                Clear()
                ' Dispose managed resources.
                If ConnIsMine Then myConnection.Dispose()
            End If
        End If

        ' Note disposing has been done.
        disposed = True
    End Sub

    ' This code added by Visual Basic to correctly implement the disposable pattern.
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Do not change this code.  Put cleanup code in Dispose(disposing As Boolean) above.
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
    ''' <summary>
    ''' Abandons any lock: rolling back undoes FillByID's dummy Description change and frees the
    ''' row. A connection supplied by the caller is left open.
    ''' </summary>
    Public Sub Clear()
        If LockTrans IsNot Nothing Then
            LockTrans.Rollback()
            LockTrans.Dispose()
            LockTrans = Nothing
        End If
        If ConnIsMine AndAlso myConnection.State = ConnectionState.Open Then
            myConnection.Close()
        End If
    End Sub

    Public Sub New()
        ConnIsMine = True
        ' The object owns this connection, so Clear closes it and Dispose disposes it.
        myConnection = PublicValues.GetConnection(240)
        TransIsMyOwn = True
    End Sub
    ''' <summary>
    ''' Creating a SellFactorShip object with user Connection
    ''' </summary>
    ''' <param name="Conn">User connection</param>
    Public Sub New(ByVal Conn As SqlConnection)
        ' Clear never closes a caller's connection and Dispose never disposes it, though methods
        ' such as Save still open and close it.
        ConnIsMine = False
        myConnection = Conn
        TransIsMyOwn = True
    End Sub
    Private myConnection As SqlConnection
    Property Connection() As SqlConnection
        Get
            Return Me.myConnection
        End Get
        Set(ByVal Value As SqlConnection)
            ' Replacing the connection does not change ConnIsMine, and a pending LockTrans still
            ' belongs to the old connection.
            Me.myConnection = Value
        End Set
    End Property

    ''' <summary>
    ''' Set by OpenConn and read by CloseConn; being a single field, each OpenConn must be paired
    ''' with its CloseConn before the next OpenConn.
    ''' </summary>
    Private ConnIsOpen As Boolean
    ''' <summary>
    ''' Returns True when the connection was already open, and that is when callers attach LockTrans
    ''' to their command, because ADO.NET rejects a command on a connection with a pending local
    ''' transaction unless its Transaction is set. Returns False after opening the connection
    ''' itself.
    ''' </summary>
    Private Function OpenConn() As Boolean
        If Connection.State = ConnectionState.Open Then
            ConnIsOpen = True
            Return True
        End If
        ConnIsOpen = False
        Connection.Open()
        Return False
    End Function

    Private Sub CloseConn()
        ' A connection that was open before OpenConn, such as one holding a lock transaction,
        ' stays open.
        If Not ConnIsOpen Then Connection.Close()
    End Sub

#End Region

    ''' <summary>
    ''' Counts truck rows and sums their Weigh, optionally filtered by a raw SQL condition appended
    ''' after WHERE; the sum comes back through SumWeigh.
    ''' </summary>
    Public Function GetCount(ByRef SumWeigh As Decimal, Optional WhereStr As String = Nothing) As Integer
        Dim cmdN As New SqlCommand("SELECT Count(*) as Total, Sum(Weigh) as SumWeigh FROM AccSellFactorTrucks WITH(NOLOCK)", Connection)
        cmdN.CommandTimeout = cmdN.Connection.ConnectionTimeout

        If WhereStr IsNot Nothing AndAlso WhereStr.Trim.Length > 0 Then
            cmdN.CommandText &= " Where " & WhereStr
        End If

        If OpenConn() Then cmdN.Transaction = LockTrans
        Try
            Using rdr As SqlDataReader = cmdN.ExecuteReader(CommandBehavior.SingleRow)
            If rdr.Read Then
                ' SUM is NULL when no row matches: a filter matching nothing gives COUNT 0 and SUM
                ' NULL, so SumWeigh becomes 0 and 0 is returned.
                If rdr.IsDBNull(1) Then
                    SumWeigh = 0
                Else
                    SumWeigh = rdr.GetDecimal(1)
                End If
                If rdr.IsDBNull(0) Then
                    Return 0
                Else
                    Return rdr.GetInt32(0)
                End If
            Else
                SumWeigh = 0
                Return 0
            End If
            End Using
        Finally
            CloseConn()
        End Try
    End Function
    Public Function GetCount() As Integer
        ' The literal 0 is passed ByRef as a temporary, so the sum is computed and discarded.
        Return GetCount(0)
    End Function


    ''' <summary>
    ''' Loads the ship with that ID into ds without clearing it first; OverwriteChanges replaces an
    ''' existing row with the same key, including its unsaved edits.
    ''' </summary>
    Public Sub FindByID(ByVal ID As Long, ByVal ds As AccWinData.dsDoc)
        Dim cmdN As New SqlCommand("", Connection)
        cmdN.CommandTimeout = cmdN.Connection.ConnectionTimeout
        ' main table
        If OpenConn() Then cmdN.Transaction = LockTrans
        Try
            cmdN.CommandText = "SELECT * FROM AccSellFactorShip WITH(NOLOCK) WHERE ID=" & ID
            ds.AccSellFactorShip.Load(cmdN.ExecuteReader, Data.LoadOption.OverwriteChanges)
        Finally
            CloseConn()
        End Try
    End Sub

    ''' <summary>
    ''' Writes pending changes of ds.AccSellFactorShip through the shared adapter on this object's
    ''' connection, then commits any LockTrans, which ends the lock taken by FillByID.
    ''' </summary>
    Public Sub UpdateMain(ByVal ds As AccWinData.dsDoc)
        ' The adapter joins LockTrans only when the connection was already open, as it is while a
        ' lock is held.
        If OpenConn() Then Common.SetDataAdapterTransaction(SharedData.daSellFactorShip, LockTrans)
        SharedData.SetConnection(SharedData.daSellFactorShip, myConnection)
        Try
            SharedData.daSellFactorShip.Update(ds.AccSellFactorShip)
        Finally
            SharedData.SetConnection(SharedData.daSellFactorShip)
            ' This runs in Finally, so the commit also happens when Update throws.
            If LockTrans IsNot Nothing Then
                LockTrans.Commit()
                LockTrans.Dispose()
                LockTrans = Nothing
            End If
            CloseConn()
        End Try
    End Sub

    ''' <summary>
    ''' Returns the largest value of the given column across all ships; an empty table gives NULL
    ''' and so 0.
    ''' </summary>
    Private Function GetMax(ByVal Filed As String) As Integer
        Dim cmd As New SqlCommand("SELECT Max(" & Filed & ") FROM AccSellFactorShip WITH(NOLOCK)", Connection)
        cmd.CommandTimeout = cmd.Connection.ConnectionTimeout
        ' main table
        If OpenConn() Then cmd.Transaction = LockTrans
        Try
            Dim obj As Object = cmd.ExecuteScalar
            If obj Is Nothing OrElse obj Is System.DBNull.Value Then
                Return 0
            Else
                GetMax = CInt(obj)
            End If
        Finally
            CloseConn()
        End Try
    End Function

    ''' <summary>
    ''' Tells whether another transaction holds a lock on the ship row.
    ''' </summary>
    Public Function IsLocked(ByVal ID As Long) As Boolean
        Dim cmdN As New SqlCommand("", Connection)
        cmdN.CommandTimeout = cmdN.Connection.ConnectionTimeout

        ' main table
        If OpenConn() Then cmdN.Transaction = LockTrans
        Try
            ' READPAST skips rows locked by other transactions, so an empty result means either a
            ' locked row or no row at all.
            cmdN.CommandText = "SELECT ID FROM AccSellFactorShip WITH(READPAST) WHERE ID=" & ID
            Dim objN As Object = cmdN.ExecuteScalar
            If objN Is Nothing OrElse objN Is System.DBNull.Value Then
                ' NOLOCK reads through locks, so finding the row here means it exists but was
                ' skipped above because it is locked. A row missing from both queries, or returned
                ' by the first, gives False. The command joins LockTrans when the connection is
                ' open, so a lock held by this object itself is not reported.
                cmdN.CommandText = "SELECT ID FROM AccSellFactorShip WITH(NOLOCK) WHERE ID=" & ID
                objN = cmdN.ExecuteScalar

                If objN IsNot Nothing AndAlso objN IsNot System.DBNull.Value Then
                    Return True
                End If
            End If
            IsLocked = False
        Finally
            CloseConn()
        End Try
    End Function

    ''' <summary>
    ''' Loads into a fresh dataset and returns its ship rows as a typed array.
    ''' </summary>
    Public Function [Select](ByVal WhereStr As String) As AccWinData.dsDoc.AccSellFactorShipRow()
        Dim ds As New AccWinData.dsDoc()
        [Select](WhereStr, ds)
        Return DirectCast(ds.AccSellFactorShip.Select, AccWinData.dsDoc.AccSellFactorShipRow())
    End Function

    ''' <summary>
    ''' WhereStr is required and inserted as raw SQL after WHERE; an empty value leaves the
    ''' statement incomplete.
    ''' </summary>
    Public Sub [Select](ByVal WhereStr As String, ByVal ds As AccWinData.dsDoc)
        Dim cmdN As New SqlCommand("SELECT * FROM AccSellFactorShip WITH(NOLOCK) WHERE " & WhereStr, Connection)
        cmdN.CommandTimeout = cmdN.Connection.ConnectionTimeout
        If OpenConn() Then cmdN.Transaction = LockTrans
        Try
            ' main table
            ds.AccSellFactorShip.Load(cmdN.ExecuteReader, Data.LoadOption.OverwriteChanges)
        Finally
            CloseConn()
        End Try
    End Sub

    ''' <summary>
    ''' Fills the display-only columns of every row: the goods account title, and each date
    ''' formatted by the company's date settings. One PersianDate instance is reused for all
    ''' conversions.
    ''' </summary>
    Public Shared Sub SetShipInfoKalaName(dt As AccWinData.dsDoc.AccSellFactorShipDataTable)
        Dim PD As New PersianDate
        For Each dr As AccWinData.dsDoc.AccSellFactorShipRow In dt
            Dim acKala As AccWinData.dsAccounts.AccListRow = SharedData.FindAccListRow(dr.KalaTotalID, dr.KalaControlID, dr.KalaDetailID1, dr.KalaDetailID2, True)
            ' A ship whose four account IDs match no account is reported and given an empty name,
            ' and the loop goes on.
            If acKala Is Nothing Then
                Common.ReportErrors(New Exception("خطای داخلی، حساب موجود نیست (" & dr.KalaTotalID & "," & dr.KalaControlID & "," & dr.KalaDetailID1 & "," & dr.KalaDetailID2 & ")"))
                dr.KalaName = ""
            Else
                dr.KalaName = acKala.Title
            End If
            If dr.IsCottageDateNull Then
                dr.CottageDatePer = ""
            Else
                PD.GeorgianValue = dr.CottageDate
                dr.CottageDatePer = PD.Value(SharedData.AppConfig.Company.TarikhShamsi, False, Not SharedData.AppConfig.Company.TarikhBaGharn)
            End If
            ' TarikhShoro is converted with no null check, unlike the other dates, so every row
            ' must have it.
            PD.GeorgianValue = dr.TarikhShoro
            dr.TarikhShoroPer = PD.Value(SharedData.AppConfig.Company.TarikhShamsi, False, Not SharedData.AppConfig.Company.TarikhBaGharn)
            If dr.IsTarikhVorodKeshtiNull Then
                dr.TarikhVorodKeshtiPer = ""
            Else
                PD.GeorgianValue = dr.TarikhVorodKeshti
                dr.TarikhVorodKeshtiPer = PD.Value(SharedData.AppConfig.Company.TarikhShamsi, False, Not SharedData.AppConfig.Company.TarikhBaGharn)
            End If
            If dr.IsTarikhParvanehNull Then
                dr.TarikhParvanehPer = ""
            Else
                PD.GeorgianValue = dr.TarikhParvaneh
                dr.TarikhParvanehPer = PD.Value(SharedData.AppConfig.Company.TarikhShamsi, False, Not SharedData.AppConfig.Company.TarikhBaGharn)
            End If
            If dr.IsTarikhMojKhorojNull Then
                dr.TarikhMojKhorojPer = ""
            Else
                PD.GeorgianValue = dr.TarikhMojKhoroj
                dr.TarikhMojKhorojPer = PD.Value(SharedData.AppConfig.Company.TarikhShamsi, False, Not SharedData.AppConfig.Company.TarikhBaGharn)
            End If
            If dr.IsTarikhDarkhastBazarghahNull Then
                dr.TarikhDarkhastBazarghahPer = ""
            Else
                PD.GeorgianValue = dr.TarikhDarkhastBazarghah
                dr.TarikhDarkhastBazarghahPer = PD.Value(SharedData.AppConfig.Company.TarikhShamsi, False, Not SharedData.AppConfig.Company.TarikhBaGharn)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Replaces the ship rows in ds with all ships or those matching Filter, then fills their
    ''' display columns. The trucks table is emptied but not reloaded.
    ''' </summary>
    Public Sub Fill(ByVal ds As AccWinData.dsDoc, Optional ByVal Filter As String = "")
        Dim cmdN As New SqlCommand("", Connection)
        cmdN.CommandTimeout = cmdN.Connection.ConnectionTimeout
        If OpenConn() Then cmdN.Transaction = LockTrans
        Try
            ' Constraints are turned off before clearing and loading, and stay off afterwards.
            ds.EnforceConstraints = False
            ds.AccSellFactorShip.Clear()
            ds.AccSellFactorTrucks.Clear()

            ' Filter must not be Nothing, since Trim is called on it.
            If Filter.Trim = "" Then
                cmdN.CommandText = "SELECT * FROM AccSellFactorShip WITH(NOLOCK)"
                ' main table
                ds.AccSellFactorShip.Load(cmdN.ExecuteReader, Data.LoadOption.OverwriteChanges)
            Else
                cmdN.CommandText = "SELECT * FROM AccSellFactorShip WITH(NOLOCK) WHERE " & Filter
                ' main table
                ds.AccSellFactorShip.Load(cmdN.ExecuteReader, Data.LoadOption.OverwriteChanges)
            End If
            SetShipInfoKalaName(ds.AccSellFactorShip)

        Finally
            CloseConn()
        End Try
    End Sub


    ''' <summary>
    ''' Loads one ship with weight totals into ds, optionally locking its row for editing. With Lock
    ''' the transaction and connection are left open, to be ended by Save, UpdateMain or Clear.
    ''' </summary>
    Public Sub FillByID(ByVal ID As Long, ByVal ds As AccWinData.dsDoc, ByVal Lock As Boolean, ByVal acKala As AccWinData.dsAccounts.AccListRow)
        Dim cmdN As New SqlCommand("", Connection)
        cmdN.CommandTimeout = cmdN.Connection.ConnectionTimeout
        ' Any earlier lock is rolled back and the connection reopened, so the new transaction
        ' starts on a fresh connection.
        If TransIsMyOwn AndAlso Lock <> False Then
            If LockTrans IsNot Nothing Then
                LockTrans.Rollback()
                LockTrans.Dispose()
                LockTrans = Nothing
            End If
            If Connection.State = ConnectionState.Open Then Connection.Close()
            Connection.Open()
            LockTrans = Connection.BeginTransaction(IsolationLevel.ReadCommitted)
            cmdN.Transaction = LockTrans
        Else
            If OpenConn() Then cmdN.Transaction = LockTrans
        End If
        ' Clears the whole dataset, not only the ship table.
        ds.Clear()
        ' SumVaznCottage totals VaznCottage over all ships sharing this ship's Shomareh, and
        ' vaznRem is Vazn minus that total: Vazn 1000 with sharing ships of 300 and 450 gives 750
        ' and 250. Request and TrucksWeigh are order totals for the ship's cottage; the left joins
        ' give NULL when nothing matches.
        cmdN.CommandText = "SELECT Ship.* , Keshti.VaznCottage as SumVaznCottage, Ship.Vazn-Keshti.VaznCottage as vaznRem" _
                & ", Ord.SumRequest as Request, Ord.SumTrucksWeight as TrucksWeigh" _
                & " FROM AccSellFactorShip as Ship WITH(NOLOCK)" _
                & " left outer join (SELECT Shomareh , SUM(VaznCottage) as VaznCottage FROM AccSellFactorShip WITH(NOLOCK) group by Shomareh) as Keshti on  Ship.Shomareh = Keshti.Shomareh" _
                & " left outer join (select Cottage, Sum(Request) as SumRequest, Sum(TrucksWeight) as SumTrucksWeight from dbo.ViwAccSellFactor WITH(NOLOCK) where not Cottage is null group by Cottage) as Ord on  Ship.Cottage = Ord.Cottage "
        ' Only the ship with this ID is loaded; with an account given, only if it is that account's.
        cmdN.CommandText &= " WHERE ship.ID=@ID"
        cmdN.Parameters.AddWithValue("@ID", ID)
        If acKala IsNot Nothing Then
            ' With an account, a ship whose four goods IDs differ from the account's is not
            ' loaded, so the table stays empty and no lock is taken.
            cmdN.CommandText &= " AND ship.KalaTotalID=" & acKala.TotalID & " AND ship.KalaControlID=" & acKala.ControlID & " AND ship.KalaDetailID1=" & acKala.DetailID1 & " AND ship.KalaDetailID2=" & acKala.DetailID2
        End If
        ds.AccSellFactorShip.Load(cmdN.ExecuteReader, Data.LoadOption.OverwriteChanges)

        ' The shared adapter is bound to LockTrans and this connection; with Lock this is what
        ' makes the update below run inside the lock transaction.
        Common.SetDataAdapterTransaction(SharedData.daSellFactorShip, LockTrans)
        SharedData.SetConnection(SharedData.daSellFactorShip, myConnection)
        If Lock AndAlso ds.AccSellFactorShip.Count > 0 Then
            Try
                ' Toggling a trailing space marks the row modified with no visible change, and
                ' toggling rather than always appending keeps the text from growing over repeated
                ' locks. Writing it under LockTrans makes the database hold a lock on the row
                ' until the transaction ends, which is what IsLocked detects.
                If ds.AccSellFactorShip(0).Description.EndsWith(" ") Then
                    ds.AccSellFactorShip(0).Description = ds.AccSellFactorShip(0).Description.Trim
                Else
                    ds.AccSellFactorShip(0).Description &= " "
                End If
                SharedData.daSellFactorShip.Update(ds.AccSellFactorShip)
            Finally
                SharedData.SetConnection(SharedData.daSellFactorShip)
            End Try
        End If
        SetShipInfoKalaName(ds.AccSellFactorShip)

    End Sub

    ''' <summary>
    ''' Returns the cottage weight minus the total Request of sell factors on that cottage, e.g. 500
    ''' minus requests of 120 and 80 gives 300. Returns -1 when no ship has the cottage or no factor
    ''' references it, because the left join then yields NULL and so does the subtraction.
    ''' </summary>
    Public Function CottageRem(Cottage As String) As Decimal
        Dim cmd As New SqlCommand("", Connection)
        cmd.CommandTimeout = cmd.Connection.ConnectionTimeout
        If OpenConn() Then cmd.Transaction = LockTrans
        cmd.CommandText = "SELECT (Ship.VaznCottage-Ord.SumRequest) as CottageRem" _
                & " FROM AccSellFactorShip as Ship WITH(NOLOCK)" _
                & " left outer join (select Cottage, Sum(Request) as SumRequest from dbo.AccSellFactor WITH(NOLOCK) where not Cottage is null group by Cottage) as Ord on  Ship.Cottage = Ord.Cottage" _
                & " WHERE ship.Cottage=@Cottage"
        ' Nothing is sent as an empty string.
        cmd.Parameters.AddWithValue("@Cottage", If(Cottage, ""))
        Dim obj As Object = cmd.ExecuteScalar
        CloseConn()
        If obj Is Nothing OrElse obj Is System.DBNull.Value Then
            Return -1
        Else
            Return CDec(obj)
        End If

    End Function


    ''' <summary>
    ''' Writes ship and truck changes in one transaction, the lock transaction from FillByID if
    ''' present, otherwise a new one. Nothing happens when ds has no ship rows.
    ''' </summary>
    Public Sub Save(ByVal ds As AccWinData.dsDoc, Deleted As Boolean)
        If ds.AccSellFactorShip.Count > 0 Then
            If LockTrans Is Nothing Then
                Connection.Open()
                LockTrans = Connection.BeginTransaction(IsolationLevel.ReadCommitted)
            ElseIf Connection.State <> ConnectionState.Open Then
                ' A lock transaction whose connection has closed can no longer be used, so the
                ' save is abandoned with a message and LockTrans is kept.
                AzMsgBox.Show("ارتباط با بانك اطلاعاتی وجود ندارد", "خطای داخلی")
                Return
            End If

            Common.SetDataAdapterTransaction(SharedData.daSellFactorShip, LockTrans)
            Common.SetDataAdapterTransaction(SharedData.daSellFactorTrucks, LockTrans)

            SharedData.SetConnection(SharedData.daSellFactorShip, myConnection)
            SharedData.SetConnection(SharedData.daSellFactorTrucks, myConnection)

            Try
                ' On delete, truck rows, which refer to a ship through ShipID, are removed before
                ' the ship; otherwise the ship is written first so that trucks point at an
                ' existing ship.
                If Deleted Then
                    SharedData.daSellFactorTrucks.Update(ds.AccSellFactorTrucks)
                    SharedData.daSellFactorShip.Update(ds.AccSellFactorShip)
                Else
                    SharedData.daSellFactorShip.Update(ds.AccSellFactorShip)
                    SharedData.daSellFactorTrucks.Update(ds.AccSellFactorTrucks)
                End If

                LockTrans.Commit()
            Catch ex As SqlException When ex.Number = -2
                ' Number -2 is a client timeout, reported to the user as the ship having been
                ' changed by someone else; no explicit rollback is made, and disposing the
                ' uncommitted transaction in Finally rolls it back.
                Common.ReportErrors(ex)
                azExceptionShow.Show(ex, , " اطلاعات کشتی " & ds.AccSellFactorShip(0).Keshti & "توسط فرد دیگری اصلاح شده است." & vbCrLf & "لطفاً جهت انجام اصلاحات لازم، این مورد را گزارش نمایید.")
            Catch ex As Exception
                LockTrans.Rollback()
                azExceptionShow.Show(ex, "خطای ذخیره")
                Common.ReportErrors(ex)
            Finally
                ' Finally always releases the transaction, closes the connection, even one
                ' supplied by the caller, and unbinds both shared adapters.
                LockTrans.Dispose()
                LockTrans = Nothing
                Connection.Close()
                SharedData.SetConnection(SharedData.daSellFactorShip)
                SharedData.SetConnection(SharedData.daSellFactorTrucks)
            End Try
        End If
    End Sub


    ''' <summary>
    ''' Binds cb to ship rows whose Keshti text carries each ship's remaining weight, plus one
    ''' placeholder row. Uses SharedData.MainConnection, opening it if needed and leaving it open.
    ''' </summary>
    Public Shared Sub SetKeshtiComboBox(ByRef cb As ComboBox)
        Dim ds As AccWinData.dsDoc = Nothing
        Dim dt As AccWinData.dsDoc.AccSellFactorShipDataTable = Nothing
        ' Truck weights are summed per ship, leaving out trucks of sell factors with ControlD=1;
        ' COALESCE turns a ship with no trucks into 0.
        Dim cmd As New SqlCommand("SELECT COALESCE(sum(Trucks.Weigh), 0) as TrucksWeigh, Ship.* FROM dbo.AccSellFactorShip as Ship WITH(NOLOCK) LEFT OUTER JOIN (select * from dbo.AccSellFactorTrucks WITH(NOLOCK) where not SellFactorID in (select id from AccSellFactor WITH(NOLOCK) where ControlD=1)) as Trucks ON Ship.ID = Trucks.ShipID group by Ship.ID,  Ship.Cottage, Ship.CottageDate, Ship.VaznCottage, Ship.Froshandeh, Ship.TarikhVorodKeshti, Ship.TarikhParvaneh,Ship.TarikhMojKhoroj, Ship.TarikhVorodKeshti, Ship.TarikhDarkhastBazarghah, Ship.TarkhisKar,Ship.txtParvaneh,Ship.PishForosh,Ship.Flags,Ship.ShomarehDakheli,Ship.ShomSabtJahad,Ship.ShomarehNameJahad, Ship.Keshti, Ship.Barbari, Ship.Anbar, Ship.KalaTotalID, Ship.KalaControlID, Ship.KalaDetailID1, Ship.KalaDetailID2, Ship.Shomareh, Ship.TarikhShoro, Ship.Commision, Ship.Parvaneh, Ship.Vazn, Ship.Oft, Ship.Description, Ship.InsertDate, Ship.Inserter, Ship.UpdateDate, Ship.Updater", SharedData.MainConnection) With {.CommandTimeout = SharedData.MainConnection.ConnectionTimeout}
        If SharedData.MainConnection.State <> ConnectionState.Open Then SharedData.MainConnection.Open()

        ' A ship table already bound to cb is refreshed in place, through its dataset when it has
        ' one; otherwise a new dataset is used.
        If cb.DataSource IsNot Nothing AndAlso CType(cb.DataSource, DataTable).TableName = "AccSellFactorShip" Then
            dt = cb.DataSource
            If dt.DataSet IsNot Nothing Then ds = dt.DataSet
        Else
            ds = New AccWinData.dsDoc()
        End If


        Try
            If ds Is Nothing Then
                dt.Load(cmd.ExecuteReader, Data.LoadOption.OverwriteChanges)
                For Each dr As AccWinData.dsDoc.AccSellFactorShipRow In dt
                    ' Rows with an ID of zero or below get no remainder text.
                    If dr.ID > 0 Then
                        If dr.IsVaznCottageNull Then dr.VaznCottage = 0
                        ' TrucksWeigh is divided by UnitMultiply when AllSameUnit is set,
                        ' otherwise by 1: VaznCottage 500, TrucksWeigh 120000 and UnitMultiply
                        ' 1000 give 500 - 120 = 380, shown as 380.00. Reloading with
                        ' OverwriteChanges resets Keshti of existing rows from the database, so
                        ' the suffix is not stacked on refresh.
                        Dim M As Decimal = dr.VaznCottage - (dr("TrucksWeigh") / IIf(SharedData.AppConfig.Company.SellFactor.AllSameUnit, SharedData.AppConfig.Company.SellFactor.UnitMultiply, 1))
                        dr.Keshti &= " (مانده " & M.ToString("N2") & ")"
                    End If
                Next
                ' A placeholder row is added only when ships were loaded, and not when a row with
                ' ID -1 is already present.
                If dt.Count > 0 AndAlso dt.FindByID(-1) Is Nothing Then
                    dt.AddAccSellFactorShipRow(" **خالی**", " **خالی**", " **خالی**", 0, 0, 0, 0, " **خالی**", Nothing, 0, " **خالی**", 0, 0, " **خالی**", Nothing, 0, Nothing, 0, " **خالی**", " **خالی**", 0, False, 0, 0, " **خالی**", Nothing, 0, " **خالی**", Nothing, Nothing, Nothing, Nothing, " **خالی**", " **خالی**", False, 0, " **خالی**", " **خالی**", " **خالی**", " **خالی**", " **خالی**", " **خالی**", " **خالی**", " **خالی**", " **خالی**", 0, 0)
                End If
                cb.DataSource = dt
            Else
                ds.AccSellFactorShip.Load(cmd.ExecuteReader, Data.LoadOption.OverwriteChanges)
                For Each dr As AccWinData.dsDoc.AccSellFactorShipRow In ds.AccSellFactorShip
                    If dr.ID > 0 Then
                        If dr.IsVaznCottageNull Then dr.VaznCottage = 0
                        Dim M As Decimal = dr.VaznCottage - (dr("TrucksWeigh") / IIf(SharedData.AppConfig.Company.SellFactor.AllSameUnit, SharedData.AppConfig.Company.SellFactor.UnitMultiply, 1))
                        dr.Keshti &= " (مانده " & M.ToString("N2") & ")"
                    End If
                Next
                If ds.AccSellFactorShip.Count > 0 AndAlso ds.AccSellFactorShip.FindByID(-1) Is Nothing Then
                    ds.AccSellFactorShip.AddAccSellFactorShipRow(" **خالی**", " **خالی**", " **خالی**", 0, 0, 0, 0, " **خالی**", Nothing, 0, " **خالی**", 0, 0, " **خالی**", Nothing, 0, Nothing, 0, " **خالی**", " **خالی**", 0, False, 0, 0, " **خالی**", Nothing, 0, " **خالی**", Nothing, Nothing, Nothing, Nothing, " **خالی**", " **خالی**", False, 0, " **خالی**", " **خالی**", " **خالی**", " **خالی**", " **خالی**", " **خالی**", " **خالی**", " **خالی**", " **خالی**", 0, 0)
                End If
                cb.DataSource = ds.AccSellFactorShip
            End If
        Catch ex As Exception
            ' Load and binding errors are only reported; cb keeps its old source if the failure
            ' came before the assignment.
            Common.ReportErrors(ex)
        End Try
        cmd.Dispose()
    End Sub

    ''' <summary>
    ''' Returns the ID of the single ship matching the goods account, or -1 when dt is Nothing or
    ''' when no ship or several ships match. Control and detail IDs of 0 or less are left out of the
    ''' filter: TotalID 10, ControlID 0, DetailID1 5 and DetailID2 0 give KalaTotalID=10 and
    ''' KalaDetailID1=5.
    ''' </summary>
    Public Shared Function GetKeshtiIdByOrder(ByRef dt As AccWinData.dsDoc.AccSellFactorShipDataTable, TotalID As Long, ControlID As Long, DetailID1 As Long, DetailID2 As Long) As Long
        If dt Is Nothing Then Return -1
        Dim s As String = "KalaTotalID=" & TotalID
        If ControlID > 0 Then s &= " and KalaControlID=" & ControlID
        If DetailID1 > 0 Then s &= " and KalaDetailID1=" & DetailID1
        If DetailID2 > 0 Then s &= " and KalaDetailID2=" & DetailID2
        Dim Ships As AccWinData.dsDoc.AccSellFactorShipRow() = dt.Select(s)
        If Ships Is Nothing Then
            Return -1
        ElseIf Ships.Length = 1 Then
            Return Ships(0).ID
        Else
            Return -1
        End If
    End Function

End Class
