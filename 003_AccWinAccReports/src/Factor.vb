Imports FenletorLib
Imports AccWin.AccTools
Imports AccWinData
Imports AccWin.AccTools.AccTypes
Imports System.Data.SqlClient

''' <summary>
''' Data access for factor rows (AccFactor) and their detail, accounting-document and tax-log rows.
''' Each instance either owns its connection and transaction (parameterless constructor) or borrows
''' a caller's pair. Instance methods run on myConnection and join LockTrans whenever the connection
''' was already open. The shared helpers run on SharedData.MainConnection instead. An owned
''' LockTrans is begun by FillByID or Save, committed by Save, and rolled back by Clear or Dispose.
''' </summary>
Public Class Factor
    Implements IDisposable
    ''' <summary>
    ''' The transaction that commands join when the connection is already open. When owned, FillByID
    ''' begins it to hold a row lock on the loaded factor, Save commits it, and Clear rolls it back.
    ''' </summary>
    Private LockTrans As SqlTransaction
    Private myConnection As SqlConnection

    Private Const MyIsolation As IsolationLevel = IsolationLevel.ReadCommitted
    ''' <summary>
    ''' True only for the parameterless constructor. Only then do Clear, Dispose, Save's commit and
    ''' FillByID's transaction reset act on the connection and transaction; a borrowed pair is left
    ''' for the caller to finish.
    ''' </summary>
    Private TransIsMyOwn As Boolean
    ''' <summary>
    ''' Written by every OpenConn call and read by the next CloseConn. True means the connection was
    ''' open beforehand, so CloseConn must leave it open. Because it is a single field, each
    ''' OpenConn should be closed by its own CloseConn before another OpenConn runs.
    ''' </summary>
    Private ConnIsOpen As Boolean

    ''' <summary>
    ''' Guards Dispose(Boolean) so that a second Dispose call does no cleanup.
    ''' </summary>
    Protected disposed As Boolean = False

    Protected Overridable Overloads Sub Dispose(ByVal disposing As Boolean)
        If Not Me.disposed Then
            If disposing Then
                ' Clear runs first, so a pending owned transaction is rolled back and the
                ' connection closed before it is disposed. A borrowed connection is never disposed
                ' here.
                Clear()
                If TransIsMyOwn Then
                    myConnection.Dispose()
                End If
            End If
        End If
        ' Set even when disposing is False, so any later Dispose call skips the cleanup branch.
        Me.disposed = True
    End Sub

    Overloads Sub Dispose() Implements IDisposable.Dispose
        ' Pass true in the call to Dispose(Boolean).
        Dispose(True)
        ' Keep the system from calling the destructor.
        GC.SuppressFinalize(Me)
    End Sub

    ''' <summary>
    ''' Rolls back and closes only what this instance owns, which leaves the instance reusable: the
    ''' next OpenConn, FillByID or Save reopens the connection. With a borrowed pair it does
    ''' nothing.
    ''' </summary>
    Sub Clear()
        If TransIsMyOwn Then
            ' After Commit or Rollback, a SqlTransaction's Connection becomes Nothing. This test
            ' therefore rolls back only a transaction still pending, such as the one FillByID
            ' opened to hold its row lock. Calling Rollback on a finished transaction would throw.
            If LockTrans IsNot Nothing AndAlso LockTrans.Connection IsNot Nothing Then
                LockTrans.Rollback()
                LockTrans.Dispose()
                LockTrans = Nothing
            End If
            If myConnection.State = ConnectionState.Open Then myConnection.Close()
        End If
    End Sub
    ''' <summary>
    ''' The connection comes from PublicValues.GetConnection and starts with no transaction; one is
    ''' begun only by FillByID with Lock set, or by Save.
    ''' </summary>
    Public Sub New()
        myConnection = PublicValues.GetConnection(BackgroundWorkerCode.Factor)
        TransIsMyOwn = True
    End Sub
    ''' <summary>
    ''' Borrowed mode: commands join Trans whenever Conn is already open. Save does not commit,
    ''' Clear and Dispose neither roll back nor close, and FillByID and FillByDocID do not clear the
    ''' dataset's factor tables, so new loads merge into what the caller already holds.
    ''' </summary>
    Public Sub New(ByVal Trans As SqlTransaction, ByVal Conn As SqlConnection)
        LockTrans = Trans
        myConnection = Conn
        TransIsMyOwn = False
    End Sub
    ''' <summary>
    ''' Chooses the template that DescText returns for the summary GenerateDocDescription overload.
    ''' Summary is the value the four-argument overload passes.
    ''' </summary>
    Public Enum DescriptionType
        Summary
        Maliat
        Takhfif
        Haml
        PrePayment
    End Enum

    ''' <summary>
    ''' The setter swaps the connection without touching LockTrans, so a transaction begun on the
    ''' old connection stays referenced.
    ''' </summary>
    Public Property Connection() As SqlConnection
        Get
            Return Me.myConnection
        End Get
        Set(ByVal Value As SqlConnection)
            Me.myConnection = Value
        End Set
    End Property
    ''' <summary>
    ''' اگر اتصال با بانک بسته بوده آنرا باز کرده و False بر می گرداند. اگر اتصال باز بوده بدون تغییر آنرا باز می گرداند
    ''' True می گیرد
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function OpenConn() As Boolean
        ' Besides returning its result, records the prior state in ConnIsOpen for CloseConn.
        ' Callers attach LockTrans only when this returns True, because a connection this call has
        ' just opened cannot carry an existing transaction.
        If Me.myConnection.State = ConnectionState.Open Then
            ConnIsOpen = True
            Return True
        Else
            ConnIsOpen = False
            Me.myConnection.Open()
            Return False
        End If
    End Function
    Private Sub CloseConn()
        ' Closes only a connection that the matching OpenConn opened. A connection kept open to
        ' carry LockTrans, by FillByID or Save, therefore survives the read helpers called in
        ' between.
        If ConnIsOpen = False Then
            Me.myConnection.Close()
        End If
    End Sub
    ''' <summary>
    ''' Doubles each single quote so the value can sit inside a '...' SQL literal: it's becomes
    ''' it''s. Nothing is returned as Nothing, which VB string concatenation treats as empty, giving
    ''' ''.
    ''' </summary>
    Private Shared Function SqlText(ByVal Value As String) As String
        If Value Is Nothing Then Return Nothing
        Return Value.Replace("'", "''")
    End Function
    ''' <summary>
    ''' Counts AccFactorDetail rows and sums their Request column in one round trip. The count is
    ''' the return value and the sum comes back through ByRef. WhereStr is appended unchanged after
    ''' WHERE, and a blank value means no filter.
    ''' </summary>
    Public Function GetCount(ByRef SumValues As Decimal, Optional ByVal WhereStr As String = Nothing) As Integer
        ' In SQL Server, CAST to DECIMAL with no precision means DECIMAL(18,0), so SumValues comes
        ' back with no fractional part.
        Dim com As New SqlCommand("SELECT Count(*) as Total, CAST(Sum(Request) as DECIMAL) as SumValues FROM AccFactorDetail WITH(NOLOCK)", Me.Connection)
        com.CommandTimeout = com.Connection.ConnectionTimeout

        If WhereStr IsNot Nothing AndAlso WhereStr.Trim.Length > 0 Then
            com.CommandText &= " Where " & WhereStr
        End If
        If OpenConn() Then com.Transaction = LockTrans
        Try
            ' An aggregate with no GROUP BY yields one row even when nothing matches; COUNT is
            ' then 0 and SUM is NULL, which the IsDBNull test turns into SumValues = 0. The Else
            ' branch covers a reader that returns no row.
            Using dr As SqlDataReader = com.ExecuteReader(CommandBehavior.SingleRow)
            If dr.Read Then
                If dr.IsDBNull(1) Then
                    SumValues = 0
                Else
                    SumValues = dr.GetDecimal(1)
                End If
                If dr.IsDBNull(0) Then
                    ' Returning from inside Using and Try still disposes the reader first and then
                    ' runs CloseConn in the Finally.
                    Return 0
                Else
                    Return dr.GetInt32(0)
                End If
            Else
                SumValues = 0
                Return 0
            End If
            End Using
        Finally
            CloseConn()
        End Try
    End Function
    ''' <summary>
    ''' CType(Nothing, String) forces the String overload. A bare Nothing would convert to both
    ''' String and Date and so could not choose between the two two-argument overloads.
    ''' </summary>
    Public Function GetCount() As Integer
        Dim Sv As Decimal
        Return GetCount(Sv, CType(Nothing, String))
    End Function
    Public Function GetCount(ByRef SumValues As Decimal, ByVal TheDate As Date) As Integer
        ' The date is written with the invariant culture as yyyy/MM/dd, which Convert style 111
        ' parses whatever the UI culture is. The comparison is an exact equality with midnight of
        ' TheDate.
        Return GetCount(SumValues, "[Date]=Convert(datetime, '" & TheDate.ToString("yyyy/MM/dd", Globalization.CultureInfo.InvariantCulture) & "', 111)")
    End Function
    Public Function GetCountUpto(ByRef SumValues As Decimal, ByVal TheDate As Date) As Integer
        ' Same as the previous overload, but uses <=, so every row dated up to midnight of TheDate
        ' is counted.
        Return GetCount(SumValues, "[Date]<= Convert(datetime,'" & TheDate.ToString("yyyy/MM/dd", Globalization.CultureInfo.InvariantCulture) & "', 111)")
    End Function
    Public Shared Function DeleteWares(ByVal FactorFrom As Long, ByVal FactorTo As Long, ByVal Types As String) As Integer
        AzMsgBox.ShowUnderConstruction()
        Return ExecuteSQL("delete AccWarehouse where fromform = 1 and formid in (Select ID from AccFactorDetail where FactorID in (Select ID from AccFactor where Type in (" & Types & ") AND Number Between " & FactorFrom & " and " & FactorTo & " ))")
    End Function
    ''' <summary>
    ''' Loads the header, its detail rows and its view rows into the caller's dataset.
    ''' OverwriteChanges replaces rows with the same key and marks them Unchanged, which discards
    ''' any local edits to them; other rows already in ds stay.
    ''' </summary>
    Public Sub FindByID(ByVal ID As Long, ByVal ds As dsFactor)
        Dim com As New SqlCommand("", Me.Connection)
        com.CommandTimeout = com.Connection.ConnectionTimeout
        If OpenConn() Then com.Transaction = LockTrans
        Try
            com.CommandText = "SELECT * FROM AccFactor WITH(NOLOCK) WHERE ID=" & ID
            ds.AccFactor.Load(com.ExecuteReader, LoadOption.OverwriteChanges)
            com.CommandText = "SELECT * FROM AccFactorDetail WITH(NOLOCK) WHERE FactorID=" & ID
            ds.AccFactorDetail.Load(com.ExecuteReader, LoadOption.OverwriteChanges)
            com.CommandText = "SELECT * FROM ViwAccFactorDetail WITH(NOLOCK) WHERE FactorID=" & ID
            ds.ViwAccFactorDetail.Load(com.ExecuteReader, LoadOption.OverwriteChanges)
        Finally
            CloseConn()
        End Try
    End Sub
    ''' <summary>
    ''' Loads every factor carrying the OrderID, plus their details found through a subquery. No
    ''' ViwAccFactorDetail rows are loaded, so methods that read view rows, such as
    ''' GenerateDocDescription for a detail, need those loaded separately.
    ''' </summary>
    Public Sub FindByOrderID(ByVal OrderID As Long, ByVal ds As dsFactor)
        Dim com As New SqlCommand("", Me.Connection)
        com.CommandTimeout = com.Connection.ConnectionTimeout
        If OpenConn() Then com.Transaction = LockTrans
        Try
            com.CommandText = "SELECT * FROM AccFactor WITH(NOLOCK) WHERE OrderID = " & OrderID
            ds.AccFactor.Load(com.ExecuteReader, LoadOption.OverwriteChanges)
            com.CommandText = "Select * FROM AccFactorDetail With(NOLOCK) WHERE FactorID In (Select ID FROM AccFactor With(NOLOCK) WHERE OrderID = " & OrderID & ")"
            ds.AccFactorDetail.Load(com.ExecuteReader, LoadOption.OverwriteChanges)
        Finally
            CloseConn()
        End Try
    End Sub
    ''' <summary>
    ''' Returns the Number column, not the ID, of a factor with this OrderID, or 0 when none exists.
    ''' TOP 1 has no ORDER BY, so which factor is returned is not fixed when several share the
    ''' OrderID.
    ''' </summary>
    Public Function FindFactorByOrderID(ByVal OrderID As Long) As Long
        Dim com As New SqlCommand("", Me.Connection)
        com.CommandTimeout = com.Connection.ConnectionTimeout
        If OpenConn() Then com.Transaction = LockTrans
        Try
            com.CommandText = "SELECT top 1 Number FROM AccFactor WITH(NOLOCK) WHERE OrderID = " & OrderID
            Dim o As Object = com.ExecuteScalar()
            If o Is Nothing OrElse o Is DBNull.Value Then Return 0
            Return o
        Finally
            CloseConn()
        End Try
    End Function

    ''' <summary>
    ''' Finds the owning factor through the detail's FactorID and loads the same three tables that
    ''' FindByID loads for it. An unknown DetailID loads nothing.
    ''' </summary>
    Public Sub FindByDetailID(ByVal DetailID As Long, ByVal ds As dsFactor)
        Dim com As New SqlCommand("", Me.Connection)
        com.CommandTimeout = com.Connection.ConnectionTimeout
        If OpenConn() Then com.Transaction = LockTrans
        Try
            com.CommandText = "Select * FROM AccFactor With(NOLOCK) WHERE ID In (Select FactorID from AccFactorDetail where id =" & DetailID & ")"
            ds.AccFactor.Load(com.ExecuteReader, LoadOption.OverwriteChanges)
            com.CommandText = "Select * FROM AccFactorDetail With(NOLOCK) WHERE FactorID In (Select FactorID from AccFactorDetail where id =" & DetailID & ")"
            ds.AccFactorDetail.Load(com.ExecuteReader, LoadOption.OverwriteChanges)
            com.CommandText = "Select * FROM ViwAccFactorDetail With(NOLOCK) WHERE FactorID In (Select FactorID from AccFactorDetail where id =" & DetailID & ")"
            ds.ViwAccFactorDetail.Load(com.ExecuteReader, LoadOption.OverwriteChanges)
        Finally
            CloseConn()
        End Try
    End Sub
    ''' <summary>
    ''' Writes only AccFactor changes, using the shared adapter daFactor pointed at this instance's
    ''' connection. The adapter joins LockTrans only when the connection was already open.
    ''' </summary>
    Public Sub UpdateMain(ByVal ds As dsFactor)
        If OpenConn() Then
            Common.SetDataAdapterTransaction(SharedData.daFactor, LockTrans)
        End If
        SharedData.SetConnection(SharedData.daFactor, myConnection)
        Try
            SharedData.daFactor.Update(ds.AccFactor)
        Finally
            ' Runs even when Update throws, handing the shared daFactor back through the
            ' one-argument SetConnection before the connection is closed.
            SharedData.SetConnection(SharedData.daFactor)
            CloseConn()
        End Try
    End Sub
    ''' <summary>
    ''' Earliest factor date over all types, or over the rows matching Filter, which goes in raw
    ''' after WHERE. An empty result returns Now, so callers always get a usable date.
    ''' </summary>
    Public Function GetFirstDate(Optional ByVal Filter As String = "") As Date
        Dim com As New SqlCommand("Select Top 1 [Date] FROM AccFactor With(NOLOCK) ORDER BY [Date] ASC", Me.Connection)
        com.CommandTimeout = com.Connection.ConnectionTimeout
        If Filter.Trim.Length > 0 Then
            com.CommandText = "Select Top 1 [Date] FROM AccFactor With(NOLOCK) WHERE " & Filter & " ORDER BY [Date] ASC"
        End If

        If OpenConn() Then com.Transaction = LockTrans
        Try
            Dim o As Object = com.ExecuteScalar()
            If o Is Nothing OrElse o Is DBNull.Value Then
                Return Now
            Else
                Return o
            End If
        Finally
            CloseConn()
        End Try
    End Function

    Public Function GetFirstDate(ByVal Type As AccTypes.FactorType) As Date
        ' The IN list matches both the type value and that value plus 1000; for example, type 2
        ' matches stored types 2 and 1002. Concatenating the enum writes its numeric value.
        Dim com As New SqlCommand("Select Top 1 [Date] FROM AccFactor With(NOLOCK) WHERE Type In (" & Type & "," & Type + 1000 & ")  ORDER BY [Date] ASC", Me.Connection)
        com.CommandTimeout = com.Connection.ConnectionTimeout
        If OpenConn() Then com.Transaction = LockTrans
        Try
            Dim o As Object = com.ExecuteScalar()
            If o Is Nothing OrElse o Is DBNull.Value Then
                Return Now
            Else
                Return o
            End If
        Finally
            CloseConn()
        End Try
    End Function
    ''' <summary>
    ''' Smallest ID within the type pair. MIN over no rows is NULL, which returns 0.
    ''' </summary>
    Public Function GetFirstID(ByVal Type As AccTypes.FactorType) As Long
        Dim com As New SqlCommand("Select Min([ID]) FROM AccFactor With(NOLOCK) WHERE Type In (" & Type & "," & Type + 1000 & ")", Me.Connection)
        com.CommandTimeout = com.Connection.ConnectionTimeout
        If OpenConn() Then com.Transaction = LockTrans
        Try
            Dim o As Object = com.ExecuteScalar()
            If o Is Nothing OrElse o Is DBNull.Value Then
                Return 0
            Else
                Return o
            End If
        Finally
            CloseConn()
        End Try
    End Function
    ''' <summary>
    ''' Largest ID within the type pair, or 0 when no row matches, as in GetFirstID.
    ''' </summary>
    Public Function GetLastID(ByVal Type As AccTypes.FactorType) As Long
        Dim com As New SqlCommand("Select Max([ID]) FROM AccFactor With(NOLOCK) WHERE Type In (" & Type & "," & Type + 1000 & ")", Me.Connection)
        com.CommandTimeout = com.Connection.ConnectionTimeout
        If OpenConn() Then com.Transaction = LockTrans
        Try
            Dim o As Object = com.ExecuteScalar()
            If o Is Nothing OrElse o Is DBNull.Value Then
                Return 0
            Else
                Return o
            End If
        Finally
            CloseConn()
        End Try
    End Function
    ''' <summary>
    ''' Lowest Number within the type pair, or 0 when there is none.
    ''' </summary>
    Public Function GetFirstNumber(ByVal Type As AccTypes.FactorType) As Long
        Dim com As New SqlCommand("Select Top 1 [Number] FROM AccFactor With(NOLOCK) WHERE Type In (" & Type & "," & Type + 1000 & ") ORDER BY Number ASC", Me.Connection)
        com.CommandTimeout = com.Connection.ConnectionTimeout
        If OpenConn() Then com.Transaction = LockTrans
        Try
            Dim o As Object = com.ExecuteScalar()
            If o Is Nothing OrElse o Is DBNull.Value Then
                Return 0
            Else
                Return o
            End If
        Finally
            CloseConn()
        End Try
    End Function
    ''' <summary>
    ''' Latest factor date over all types; an empty table returns Now.
    ''' </summary>
    Public Function GetLastDate() As Date
        Dim com As New SqlCommand("Select Top 1 [Date] FROM AccFactor With(NOLOCK) ORDER BY [Date] DESC", Me.Connection)
        com.CommandTimeout = com.Connection.ConnectionTimeout
        If OpenConn() Then com.Transaction = LockTrans
        Try
            Dim o As Object = com.ExecuteScalar()
            If o Is Nothing OrElse o Is DBNull.Value Then
                Return Now
            Else
                Return o
            End If
        Finally
            CloseConn()
        End Try
    End Function
    ''' <summary>
    ''' Latest date within the type pair; Now when there is none.
    ''' </summary>
    Public Function GetLastDate(ByVal Type As AccTypes.FactorType) As Date
        Dim com As New SqlCommand("Select Top 1 [Date] FROM AccFactor With(NOLOCK) WHERE Type In (" & Type & "," & Type + 1000 & ") ORDER BY [Date] DESC", Me.Connection)
        com.CommandTimeout = com.Connection.ConnectionTimeout
        If OpenConn() Then com.Transaction = LockTrans
        Try
            Dim o As Object = com.ExecuteScalar()
            If o Is Nothing OrElse o Is DBNull.Value Then
                Return Now
            Else
                Return o
            End If
        Finally
            CloseConn()
        End Try
    End Function
    ''' <summary>
    ''' Highest Number among both stored factors of the type pair and the unsaved rows in dt. For
    ''' example, a database maximum of 57 and an added row in dt numbered 60 gives "60". The dt scan
    ''' compares Type exactly, so rows typed Type+1000 are not considered there.
    ''' </summary>
    Public Function GetLastNumber(ByVal Type As AccTypes.FactorType, ByVal dt As dsFactor.AccFactorDataTable) As String
        Dim com As New SqlCommand("Select Top 1 Number FROM AccFactor With(NOLOCK) WHERE Type In (" & Type & "," & Type + 1000 & ") ORDER BY Number DESC", Me.Connection)
        com.CommandTimeout = com.Connection.ConnectionTimeout
        If OpenConn() Then com.Transaction = LockTrans
        Try
            Dim o As Object = com.ExecuteScalar()
            Dim i As Integer
            If o Is Nothing OrElse o Is DBNull.Value Then
                i = 0
            Else
                ' CStr followed by assignment to an Integer relies on implicit conversion; a
                ' stored Number beyond the Integer range throws OverflowException.
                i = CStr(o)
            End If
            If dt IsNot Nothing Then
                For Each dr As dsFactor.AccFactorRow In dt
                    If dr.Number > i AndAlso dr.Type = Type Then i = dr.Number
                Next
            End If
            Return CStr(i)
        Finally
            CloseConn()
        End Try
    End Function
    ''' <summary>
    ''' Same database lookup as the overload above, without scanning unsaved rows; returns "0" when
    ''' the type pair has no factors.
    ''' </summary>
    Public Function GetLastNumber(ByVal Type As AccTypes.FactorType) As String
        Dim com As New SqlCommand("Select Top 1 Number FROM AccFactor With(NOLOCK) WHERE Type In (" & Type & "," & Type + 1000 & ") ORDER BY Number DESC", Me.Connection)
        com.CommandTimeout = com.Connection.ConnectionTimeout
        If OpenConn() Then com.Transaction = LockTrans
        Try
            Dim o As Object = com.ExecuteScalar()
            Dim i As Integer
            If o Is Nothing OrElse o Is DBNull.Value Then
                i = 0
            Else
                i = CStr(o)
            End If
            Return CStr(i)
        Finally
            CloseConn()
        End Try
    End Function
    ''' <summary>
    ''' Highest Number over all factor types. Returning 0 or the raw value as String relies on
    ''' implicit conversion, so an empty table gives "0".
    ''' </summary>
    Public Function GetLastNumber() As String
        Dim com As New SqlCommand("Select Top 1 Number FROM AccFactor With(NOLOCK) ORDER BY Number DESC", Me.Connection)
        com.CommandTimeout = com.Connection.ConnectionTimeout
        If OpenConn() Then com.Transaction = LockTrans
        Try
            Dim o As Object = com.ExecuteScalar()
            If o Is Nothing OrElse o Is DBNull.Value Then
                Return 0
            Else
                Return o
            End If
        Finally
            CloseConn()
        End Try
    End Function
    ''' <summary>
    ''' Highest UserNumber over all factor types, as a string; "0" when the table is empty or the
    ''' value is NULL.
    ''' </summary>
    Public Function GetLastUserNumber() As String
        Dim com As New SqlCommand("Select Top 1 UserNumber FROM AccFactor With(NOLOCK) ORDER BY UserNumber DESC", Me.Connection)
        com.CommandTimeout = com.Connection.ConnectionTimeout
        If OpenConn() Then com.Transaction = LockTrans
        Try
            Dim o As Object = com.ExecuteScalar()
            If o Is Nothing OrElse o Is DBNull.Value Then
                Return 0
            Else
                Return o
            End If
        Finally
            CloseConn()
        End Try
    End Function
    ''' <summary>
    ''' Date of the detail row with the highest ID. No CommandTimeout is set, so the SqlCommand
    ''' default applies here, unlike the other lookups.
    ''' </summary>
    Public Function GetLastRecDate() As Date
        Dim com As New SqlCommand("Select Top 1 [Date] FROM AccFactorDetail With(NOLOCK) ORDER BY ID DESC", Me.Connection)
        If OpenConn() Then com.Transaction = LockTrans
        Try
            Dim o As Object = com.ExecuteScalar()
            If o Is Nothing OrElse o Is DBNull.Value Then
                Return Now
            Else
                Return o
            End If
        Finally
            CloseConn()
        End Try
    End Function

    ''' <summary>
    ''' Number column of the detail row with the highest ID; "0" when the table is empty.
    ''' </summary>
    Public Function GetLastRecNumber() As String
        Dim com As New SqlCommand("Select Top 1 Number FROM AccFactorDetail With(NOLOCK) ORDER BY ID DESC", Me.Connection)
        com.CommandTimeout = com.Connection.ConnectionTimeout
        If OpenConn() Then com.Transaction = LockTrans
        Try
            Dim o As Object = com.ExecuteScalar()
            If o Is Nothing OrElse o Is DBNull.Value Then
                Return 0
            Else
                Return o
            End If
        Finally
            CloseConn()
        End Try
    End Function
    ''' <summary>
    ''' Three outcomes: 0 for a Number of zero or less, -1 when no factor of the type pair has that
    ''' Number, otherwise the ID. Save treats any result above 0 as "number already taken".
    ''' </summary>
    Public Function GetIDByNumber(ByVal Number As Integer, ByVal Type As AccTypes.FactorType) As Long
        If Number <= 0 Then Return 0
        Dim com As New SqlCommand("Select ID FROM AccFactor With(NOLOCK) WHERE Number=" & Number & " And Type In (" & Type & "," & Type + 1000 & ")", myConnection)
        com.CommandTimeout = com.Connection.ConnectionTimeout
        If OpenConn() Then com.Transaction = LockTrans
        Try
            Dim o As Object = com.ExecuteScalar()
            If o Is Nothing OrElse o Is DBNull.Value Then
                Return -1
            Else
                Return o
            End If
        Finally
            CloseConn()
        End Try
    End Function
    ''' <summary>
    ''' Steps through factors that share a UserNumber. With CurID above 0 only IDs greater than
    ''' CurID qualify, and the row with the lowest Number wins. For example, CurID 40 returns the
    ''' lowest-numbered match whose ID exceeds 40, or -1 when none is left.
    ''' </summary>
    Public Function GetIDByUserNumber(ByVal CurID As Long, ByVal UserNumber As Integer, ByVal Type As AccTypes.FactorType) As Long
        Dim com As New SqlCommand("Select top 1 ID FROM AccFactor With(NOLOCK) WHERE UserNumber=" & UserNumber & " And Type In (" & Type & "," & Type + 1000 & ")", myConnection)
        If CurID > 0 Then com.CommandText &= " And ID > " & CurID
        com.CommandText &= " order by number"
        com.CommandTimeout = com.Connection.ConnectionTimeout
        If OpenConn() Then com.Transaction = LockTrans
        Try
            Dim o As Object = com.ExecuteScalar()
            If o Is Nothing OrElse o Is DBNull.Value Then
                Return -1
            Else
                Return o
            End If
        Finally
            CloseConn()
        End Try
    End Function
    ''' <summary>
    ''' 0 for an ID of zero or less, -1 when the row is missing or its Number is NULL, otherwise the
    ''' Number.
    ''' </summary>
    Public Function GetNumberByID(ByVal ID As Long) As Integer
        If ID <= 0 Then Return 0
        Dim com As New SqlCommand("Select Number FROM AccFactor With(NOLOCK) WHERE ID=" & ID, myConnection)
        com.CommandTimeout = com.Connection.ConnectionTimeout
        If OpenConn() Then com.Transaction = LockTrans
        Try
            Dim o As Object = com.ExecuteScalar()
            If o Is Nothing OrElse o Is DBNull.Value Then
                Return -1
            Else
                Return o
            End If
        Finally
            CloseConn()
        End Try
    End Function
    ''' <summary>
    ''' An ID of zero or less returns Nothing, which for a Date is its default value, while a
    ''' missing row returns AccConfigurationValues.NullDate. A caller telling "no date" apart must
    ''' allow for both.
    ''' </summary>
    Public Function GetDateByID(ByVal ID As Long) As Date
        If ID <= 0 Then Return Nothing
        Dim com As New SqlCommand("Select Date FROM AccFactor With(NOLOCK) WHERE ID=" & ID, myConnection)
        com.CommandTimeout = com.Connection.ConnectionTimeout
        If OpenConn() Then com.Transaction = LockTrans
        Try
            Dim o As Object = com.ExecuteScalar()
            If o Is Nothing OrElse o Is DBNull.Value Then
                Return AccConfigurationValues.NullDate
            Else
                Return o
            End If
        Finally
            CloseConn()
        End Try
    End Function
    ''' <summary>
    ''' Returns "0" for an invalid ID, a missing row or a NULL TaxID; otherwise the trimmed TaxID.
    ''' </summary>
    Public Function GetTaxIDByID(ByVal ID As Long) As String
        If ID <= 0 Then Return "0"
        Dim com As New SqlCommand("Select TaxID FROM AccFactor With(NOLOCK) WHERE ID=" & ID, myConnection)
        com.CommandTimeout = com.Connection.ConnectionTimeout
        If OpenConn() Then com.Transaction = LockTrans
        Try
            Dim o As Object = com.ExecuteScalar()
            If o Is Nothing OrElse o Is DBNull.Value Then
                Return "0"
            Else
                Return CStr(o).Trim
            End If
        Finally
            CloseConn()
        End Try
    End Function
    ''' <summary>
    ''' Guid.Empty covers an invalid ID, a missing row and a NULL TaxUID alike.
    ''' </summary>
    Public Function GetTaxUIDByID(ByVal ID As Long) As Guid
        If ID <= 0 Then Return Guid.Empty
        Dim com As New SqlCommand("Select TaxUID FROM AccFactor With(NOLOCK) WHERE ID=" & ID, myConnection)
        com.CommandTimeout = com.Connection.ConnectionTimeout
        If OpenConn() Then com.Transaction = LockTrans
        Try
            Dim o As Object = com.ExecuteScalar()
            If o Is Nothing OrElse o Is DBNull.Value Then
                Return Guid.Empty
            Else
                Return o
            End If
        Finally
            CloseConn()
        End Try
    End Function
    ''' <summary>
    ''' Packs Number and Type into one value as Number*10+Type. For example, Number 57 with Type 3
    ''' gives 573; integer division by 10 recovers 57, and Mod 10 recovers 3. Type&lt;5 keeps the
    ''' type in one digit; other rows and missing IDs give -1. CInt throws once the packed value
    ''' exceeds the Integer range.
    ''' </summary>
    Public Function GetNumberAndTypeByID(ByVal ID As Long) As Long
        Dim com As New SqlCommand("Select Number*10+Type FROM AccFactor With(NOLOCK) WHERE Type<5 And ID=" & ID, myConnection)
        com.CommandTimeout = com.Connection.ConnectionTimeout
        If OpenConn() Then com.Transaction = LockTrans
        Try
            Dim o As Object = com.ExecuteScalar()
            If o Is Nothing OrElse o Is DBNull.Value Then
                Return -1
            Else
                Return CInt(o)
            End If
        Finally
            CloseConn()
        End Try
    End Function
    ''' <summary>
    ''' Owning factor ID of a detail row, or -1 when the detail is missing.
    ''' </summary>
    Public Function GetIDByDetailID(ByVal DetailID As Long) As Long
        Dim com As New SqlCommand("Select FactorID FROM AccFactorDetail With(NOLOCK) WHERE ID=" & DetailID, myConnection)
        com.CommandTimeout = com.Connection.ConnectionTimeout
        If OpenConn() Then com.Transaction = LockTrans
        Try
            Dim o As Object = com.ExecuteScalar()
            If o Is Nothing OrElse o Is DBNull.Value Then
                Return -1
            Else
                Return o
            End If
        Finally
            CloseConn()
        End Try
    End Function
    ''' <summary>
    ''' کمترین یا بیشترین مقدار را برای فاکتورها برمی گرداند
    ''' </summary>
    ''' <param name="Filed">Min یا Max</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function GetMax(ByVal Filed As String) As Integer
        ' The argument text is placed inside MAX(...), so it names the column or expression whose
        ' maximum is taken over factors with Type<5. No rows gives 0.
        Dim com As New SqlCommand("Select Max(" & Filed & ") FROM AccFactor With(NOLOCK) where Type<5", Me.Connection)
        com.CommandTimeout = com.Connection.ConnectionTimeout
        If OpenConn() Then com.Transaction = LockTrans
        Try
            Dim o As Object = com.ExecuteScalar()
            If o Is Nothing OrElse o Is DBNull.Value Then
                Return 0
            Else
                Return o
            End If
        Finally
            CloseConn()
        End Try
    End Function
    ''' <summary>
    ''' The first row of the descending order is the nearest lower Number in the type pair. With
    ''' Numbers 10, 12 and 15 and Number 12, the result is the ID of 10; -1 when nothing lies below.
    ''' </summary>
    Public Function GetPrevNumberID(ByVal Number As Integer, ByVal Type As AccTypes.FactorType) As Long
        Dim com As New SqlCommand("SELECT ID FROM AccFactor WITH(NOLOCK) WHERE Type in (" & Type & "," & Type + 1000 & ") AND Number <" & Number & " ORDER BY Number DESC", Connection)
        com.CommandTimeout = com.Connection.ConnectionTimeout
        If OpenConn() Then com.Transaction = LockTrans
        Try
            Dim o As Object = com.ExecuteScalar()
            If o Is Nothing OrElse o Is DBNull.Value Then
                Return -1
            Else
                Return o
            End If
        Finally
            CloseConn()
        End Try
    End Function
    ''' <summary>
    ''' Mirror of GetPrevNumberID: with Numbers 10, 12 and 15 and Number 12, the ascending order
    ''' returns the ID of 15; -1 when nothing lies above.
    ''' </summary>
    Public Function GetNextNumberID(ByVal Number As Integer, ByVal Type As AccTypes.FactorType) As Long
        Dim com As New SqlCommand("SELECT ID FROM AccFactor WITH(NOLOCK) WHERE Type in (" & Type & "," & Type + 1000 & ") AND Number >" & Number & " ORDER BY Number ASC", Connection)
        com.CommandTimeout = com.Connection.ConnectionTimeout
        If OpenConn() Then com.Transaction = LockTrans
        Try
            Dim o As Object = com.ExecuteScalar()
            If o Is Nothing OrElse o Is DBNull.Value Then
                Return -1
            Else
                Return o
            End If
        Finally
            CloseConn()
        End Try
    End Function
    ''' <summary>
    ''' Detects a row lock held by another transaction. READPAST skips locked rows while NOLOCK
    ''' reads them anyway, so "missing under READPAST but present under NOLOCK" means the row exists
    ''' and is locked. That is the lock FillByID takes by updating the factor inside LockTrans. A
    ''' truly missing row gives False.
    ''' </summary>
    Public Function IsLocked(ByVal ID As Long) As Boolean
        If ID <= 0 Then Return False
        Dim com As New SqlCommand("", Connection)
        com.CommandTimeout = com.Connection.ConnectionTimeout
        If OpenConn() Then com.Transaction = LockTrans
        Try
            com.CommandText = "SELECT ID FROM AccFactor WITH(READPAST) WHERE ID=" & ID
            Dim o As Object = com.ExecuteScalar()
            If o Is Nothing OrElse o Is DBNull.Value Then
                com.CommandText = "SELECT ID FROM AccFactor WITH(NOLOCK) WHERE ID=" & ID
                o = com.ExecuteScalar()
                If Not (o Is Nothing OrElse o Is DBNull.Value) Then
                    Return True
                End If
            End If
            Return False
        Finally
            CloseConn()
        End Try
    End Function
    ''' <summary>
    ''' Most recently updated factor whose Updater is UserID, as a detached typed row in its own
    ''' table; Nothing when the user has updated none.
    ''' </summary>
    Public Function GetLastFactor(ByVal UserID As Long) As dsFactor.AccFactorRow
        Dim com As New SqlCommand("SELECT TOP 1 * FROM AccFactor WITH(NOLOCK) WHERE Updater=" & UserID & " ORDER BY UpdateDate DESC", Connection)
        com.CommandTimeout = com.Connection.ConnectionTimeout
        Dim dt As New dsFactor.AccFactorDataTable
        If OpenConn() Then com.Transaction = LockTrans
        Try
            dt.Load(com.ExecuteReader(CommandBehavior.SequentialAccess), LoadOption.OverwriteChanges)
            If dt.Count > 0 Then
                Return dt(0)
            Else
                Return Nothing
            End If
        Finally
            CloseConn()
        End Try
    End Function
    ''' <summary>
    ''' Loads into a fresh dataset and returns every AccFactor row as an array; an empty array when
    ''' nothing matches.
    ''' </summary>
    Public Function [Select](ByVal WhereStr As String) As dsFactor.AccFactorRow()
        Dim ds As New dsFactor
        [Select](WhereStr, ds)
        Return ds.AccFactor.Select
    End Function
    Public Sub [Select](ByVal WhereStr As String, ByVal ds As dsFactor)
        ' WhereStr is required and is inserted raw; a blank value leaves a bare WHERE and the
        ' query fails.
        Dim com As New SqlCommand("SELECT * FROM AccFactor WITH(NOLOCK) WHERE " & WhereStr, Me.Connection)
        com.CommandTimeout = com.Connection.ConnectionTimeout
        If OpenConn() Then com.Transaction = LockTrans
        Try
            ds.AccFactor.Load(com.ExecuteReader, LoadOption.OverwriteChanges)
        Finally
            CloseConn()
        End Try
    End Sub
    ''' <summary>
    ''' Reloads the whole AccFactor, AccFactorDetail, AccDocItem and AccDocHeader tables into a
    ''' cleared dataset, then repairs detail links so that constraints can be switched back on.
    ''' </summary>
    Public Sub Fill(ByVal ds As dsFactor)
        Dim cm As New SqlCommand("", Me.Connection)
        cm.CommandTimeout = cm.Connection.ConnectionTimeout
        If OpenConn() Then cm.Transaction = LockTrans

        Try
            ds.Clear()
            ' Constraints stay off while loading because AccDocItem rows are loaded before the
            ' AccDocHeader rows they reference.
            ds.EnforceConstraints = False
            cm.CommandText = "SELECT * FROM AccFactor WITH(NOLOCK)"
            ds.AccFactor.Load(cm.ExecuteReader, LoadOption.OverwriteChanges)
            cm.CommandText = "SELECT  * FROM AccFactorDetail WITH(NOLOCK)"
            ds.AccFactorDetail.Load(cm.ExecuteReader, LoadOption.OverwriteChanges)
            cm.CommandText = "SELECT * FROM AccDocItem WITH(NOLOCK)"
            ds.AccDocItem.Load(cm.ExecuteReader, LoadOption.OverwriteChanges)
            cm.CommandText = "SELECT * FROM AccDocHeader WITH(NOLOCK)"
            ds.AccDocHeader.Load(cm.ExecuteReader, LoadOption.OverwriteChanges)
            For Each dr As dsFactor.AccFactorRow In ds.AccFactor
            Next
            ' A detail whose DocHeaderID, DocItemID or FactorID is null or points to no loaded row
            ' has that link set to 0, so re-enabling constraints does not stop on orphan links.
            For Each dr As dsFactor.AccFactorDetailRow In ds.AccFactorDetail
                If dr.IsDocHeaderIDNull Then
                    dr.DocHeaderID = 0
                End If
                If ds.AccDocHeader.FindByID(dr.DocHeaderID) Is Nothing Then dr.DocHeaderID = 0
                If dr.IsDocItemRelationIDNull Then
                    dr.DocItemID = 0
                End If
                If ds.AccDocItem.FindByID(dr.DocItemID) Is Nothing Then dr.DocItemID = 0
                If ds.AccFactor.FindByID(dr.FactorID) Is Nothing Then dr.FactorID = 0
            Next
            ' Switching constraints back on validates every row and throws ConstraintException if
            ' any violation is left.
            ds.EnforceConstraints = True
        Finally
            CloseConn()
        End Try
    End Sub
    ''' <summary>
    ''' پر کردن دیتاست با اسناد یک فاکتور(بر اساس شماره دفتری)
    ''' </summary>
    ''' <param name="ds"></param>
    ''' <remarks></remarks>
    Public Sub FillByNumber(ByVal ds As dsFactor, ByVal NumFrom As Integer, ByVal NumTo As Integer, ByVal Types As String)
        ' Loads factors whose Number lies between NumFrom and NumTo inclusive, optionally limited
        ' by Types, a raw comma-separated list (empty means every type), plus their details. Only
        ' the factor tables are cleared, and EnforceConstraints is left False on return.
        Dim com As New SqlCommand("", Me.Connection)
        com.CommandTimeout = com.Connection.ConnectionTimeout
        If OpenConn() Then com.Transaction = LockTrans
        Try
            ds.EnforceConstraints = False
            ds.AccFactorDetail.Clear()
            ds.AccFactor.Clear()
            com.CommandText = "SELECT * FROM AccFactor WITH(NOLOCK) where Number between " & NumFrom.ToString & " AND " & NumTo.ToString
            If Types.Length > 0 Then com.CommandText &= " AND Type in (" & Types & ")"
            ds.AccFactor.Load(com.ExecuteReader, LoadOption.OverwriteChanges)
            ' The ID list is built from the rows just loaded, so the detail query returns exactly
            ' those factors' details.
            Dim IDList As String = Common.GetIDList(ds.AccFactor)
            com.CommandText = "SELECT * FROM AccFactorDetail WITH(NOLOCK) where FactorID in " & IDList
            ds.AccFactorDetail.Load(com.ExecuteReader, LoadOption.OverwriteChanges)
            ' Both document tables receive only rows whose ID is 0, so no real document rows are
            ' loaded.
            com.CommandText = "SELECT * FROM AccDocHeader WITH(NOLOCK) where ID=0"
            ds.AccDocHeader.Load(com.ExecuteReader, LoadOption.OverwriteChanges)
            com.CommandText = "SELECT * FROM AccDocItem WITH(NOLOCK) where ID=0"
            ds.AccDocItem.Load(com.ExecuteReader, LoadOption.OverwriteChanges)
        Finally
            CloseConn()
        End Try
    End Sub
    ''' <summary>
    ''' Same as FillByNumber, but the inclusive range is applied to UserNumber and the bounds are
    ''' Long.
    ''' </summary>
    Public Sub FillByUserNumber(ByVal ds As dsFactor, ByVal NumFrom As Long, ByVal NumTo As Long, ByVal Types As String)
        Dim com As New SqlCommand("", Me.Connection)
        com.CommandTimeout = com.Connection.ConnectionTimeout
        If OpenConn() Then com.Transaction = LockTrans
        Try
            ds.EnforceConstraints = False
            ds.AccFactorDetail.Clear()
            ds.AccFactor.Clear()
            com.CommandText = "SELECT * FROM AccFactor WITH(NOLOCK) where UserNumber between " & NumFrom.ToString & " AND " & NumTo.ToString
            If Types.Length > 0 Then com.CommandText &= " AND Type in (" & Types & ")"
            ds.AccFactor.Load(com.ExecuteReader, LoadOption.OverwriteChanges)
            Dim IDList As String = Common.GetIDList(ds.AccFactor)
            com.CommandText = "SELECT * FROM AccFactorDetail WITH(NOLOCK) where FactorID in " & IDList
            ds.AccFactorDetail.Load(com.ExecuteReader, LoadOption.OverwriteChanges)
            com.CommandText = "SELECT * FROM AccDocHeader WITH(NOLOCK) where ID=0"
            ds.AccDocHeader.Load(com.ExecuteReader, LoadOption.OverwriteChanges)
            com.CommandText = "SELECT * FROM AccDocItem WITH(NOLOCK) where ID=0"
            ds.AccDocItem.Load(com.ExecuteReader, LoadOption.OverwriteChanges)
        Finally
            CloseConn()
        End Try
    End Sub
    ''' <summary>
    ''' پر کردن دیتاست با اسناد یک گروه از فاکتورها(بر اساس تاریخ)
    ''' </summary>
    ''' <param name="ds"></param>
    ''' <remarks></remarks>
    Public Sub FillByDate(ByVal ds As dsFactor, ByVal DateFrom As DateTime, ByVal DateTo As DateTime, ByVal FactorNumbers As String, ByVal Type As Integer)
        ' Loads factors dated after DateFrom, exclusive, and up to DateTo, inclusive, both
        ' compared at midnight. The raw list FactorNumbers filters on FactorNo. Only factor and
        ' detail tables are loaded, and EnforceConstraints is left False.
        Dim com As New SqlCommand("", Me.Connection)
        com.CommandTimeout = com.Connection.ConnectionTimeout
        If OpenConn() Then com.Transaction = LockTrans
        Try
            ds.EnforceConstraints = False
            ds.AccFactorDetail.Clear()
            ds.AccFactor.Clear()
            com.CommandText = "SELECT * FROM AccFactor WITH(NOLOCK) where [Date] >  Convert(datetime,'" & DateFrom.ToString("yyyy/MM/dd", Globalization.CultureInfo.InvariantCulture) & "', 111) AND [Date] <=  Convert(datetime,'" & DateTo.ToString("yyyy/MM/dd", Globalization.CultureInfo.InvariantCulture) & "', 111) "
            If FactorNumbers.Trim.Length > 0 Then com.CommandText &= " AND FactorNo in (" & FactorNumbers & ")"
            ' Type 1 selects stored type 0 and Type 2 selects stored type 1; any other value adds
            ' no type filter.
            If Type = 1 Or Type = 2 Then com.CommandText &= " AND Type =" & Type - 1
            ds.AccFactor.Load(com.ExecuteReader, LoadOption.OverwriteChanges)
            Dim IDList As String = Common.GetIDList(ds.AccFactor)
            com.CommandText = "SELECT * FROM AccFactorDetail WITH(NOLOCK) where FactorID in " & IDList
            ds.AccFactorDetail.Load(com.ExecuteReader, LoadOption.OverwriteChanges)
        Finally
            CloseConn()
        End Try
    End Sub
    ''' <summary>
    ''' Hands SharedData.FillZeroIDs a command on this connection, carrying LockTrans when the
    ''' connection was already open.
    ''' </summary>
    Public Sub FillEmpty(ByVal ds As dsFactor)
        Dim com As New SqlCommand("", myConnection)
        com.CommandTimeout = com.Connection.ConnectionTimeout
        If OpenConn() Then com.Transaction = LockTrans
        Try
            SharedData.FillZeroIDs(ds, com)
        Finally
            CloseConn()
        End Try
    End Sub
    ''' <summary>
    ''' Every lookup is first written through SecLog. Returns -1 when no document header has this
    ''' Number.
    ''' </summary>
    Public Function GetDocIDByNumber(ByVal Number As Long) As Long
        SecLog.SaveLog("Document GetDocIDByNumber Number=" & Number)
        Dim com As New SqlCommand("SELECT ID FROM AccDocHeader WITH(NOLOCK) WHERE Number=" & Number, myConnection)
        com.CommandTimeout = com.Connection.ConnectionTimeout
        If OpenConn() Then com.Transaction = LockTrans
        Try
            Dim o As Object = com.ExecuteScalar()
            If o Is Nothing OrElse o Is DBNull.Value Then
                Return -1
            Else
                Return o
            End If
        Finally
            CloseConn()
        End Try
    End Function
    ''' <summary>
    ''' Main load for editing a factor. With Lock set on an owned instance it starts a new
    ''' transaction and takes a row lock on the factor, so other sessions' IsLocked sees it until
    ''' Save commits or Clear rolls back.
    ''' </summary>
    Public Sub FillByID(ByVal ID As Long, ByVal ds As dsFactor, ByVal Lock As Boolean, Optional ByVal CloseConnection As Boolean = False)
        Dim com As New SqlCommand("", Me.Connection)
        com.CommandTimeout = com.Connection.ConnectionTimeout

        ' Rolling back discards any earlier lock and its uncommitted changes. Closing and
        ' reopening then gives the new ReadCommitted transaction a connection with nothing
        ' pending.
        If TransIsMyOwn AndAlso Lock Then
            If LockTrans IsNot Nothing Then
                LockTrans.Rollback()
                LockTrans.Dispose()
                LockTrans = Nothing
            End If
            If myConnection.State = ConnectionState.Open Then myConnection.Close()
            myConnection.Open()
            LockTrans = myConnection.BeginTransaction(IsolationLevel.ReadCommitted)
            com.Transaction = LockTrans
        ElseIf OpenConn() Then
            com.Transaction = LockTrans
        End If
        Try
            ds.EnforceConstraints = False
            ' Only an owner clears the tables; with a borrowed pair the loads merge into the
            ' caller's rows.
            If TransIsMyOwn Then
                ds.AccFactor.Clear()
                ds.AccFactorDetail.Clear()
                ds.ViwAccFactorDetail.Clear()
            End If
            ' An ID of zero or less loads nothing but still runs FillZeroIDs, giving the dataset
            ' for a blank form.
            If ID > 0 Then
                ' Each query also takes the row with ID 0 alongside the requested factor, when
                ' that row exists.
                com.CommandText = "SELECT * FROM AccFactor WITH(NOLOCK) WHERE ID=0 or ID=" & ID
                ds.AccFactor.Load(com.ExecuteReader, LoadOption.OverwriteChanges)
                com.CommandText = "SELECT * FROM AccFactorDetail WITH(NOLOCK) WHERE ID=0 OR FactorID = " & ID
                ds.AccFactorDetail.Load(com.ExecuteReader, LoadOption.OverwriteChanges)
                com.CommandText = "SELECT * FROM ViwAccFactorDetail WITH(NOLOCK) WHERE ID=0 OR FactorID = " & ID
                ds.ViwAccFactorDetail.Load(com.ExecuteReader, LoadOption.OverwriteChanges)
                ' Document headers are reached two ways: through AccDocItem rows with
                ' RelationTable 12 that point at these details, and through the details' own
                ' DocHeaderID.
                com.CommandText = "SELECT * FROM AccDocHeader WITH(NOLOCK) WHERE ID IN (SELECT HeaderID FROM AccDocItem WITH(NOLOCK) WHERE RelationTable=" & 12 & " AND RelationTableID in " & Common.GetIDList(ds.AccFactorDetail) & ") or ID in (SELECT DocHeaderID FROM AccFactorDetail where ID in " & Common.GetIDList(ds.AccFactorDetail) & ")"
                ds.AccDocHeader.Load(com.ExecuteReader, LoadOption.OverwriteChanges)
                ' Loads all items of the loaded headers, plus any RelationTable-12 item pointing
                ' at these details even when its header was not loaded.
                com.CommandText = "SELECT * FROM AccDocItem WITH(NOLOCK) WHERE HeaderID in " & Common.GetIDList(ds.AccDocHeader) & " OR (RelationTable=" & 12 & " AND RelationTableID in " & Common.GetIDList(ds.AccFactorDetail) & ")"
                ds.AccDocItem.Load(com.ExecuteReader, LoadOption.OverwriteChanges)
                Common.SetDataAdapterTransaction(SharedData.daFactor, LockTrans)
                SharedData.SetConnection(SharedData.daFactor, myConnection)
                ' Locking step: Description alternates between having and not having a trailing
                ' space, for example "abc" becomes "abc " and "abc " becomes "abc". The change
                ' makes daFactor issue a real UPDATE inside LockTrans, and that exclusive row lock
                ' lasts until commit or rollback. A rollback restores the original text.
                If Lock AndAlso TransIsMyOwn AndAlso ds.AccFactor.DefaultView.Count > 0 Then
                    Try
                        If ds.AccFactor(0).Description.EndsWith(" ") Then
                            ds.AccFactor(0).Description = ds.AccFactor(0).Description.Trim
                        Else
                            ds.AccFactor(0).Description &= " "
                        End If
                        SharedData.daFactor.Update(ds.AccFactor)
                    Finally
                        SharedData.SetConnection(SharedData.daFactor)
                    End Try
                End If
            End If
            SharedData.FillZeroIDs(ds, com)
            ds.EnforceConstraints = False
        Finally
            ' The connection is not closed by default, because closing it would end the pending
            ' LockTrans and release the lock. It closes only when CloseConnection is True.
            If CloseConnection Then Me.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Same transaction and lock setup as FillByID, but loads one document header and its items by
    ''' DocID. No factor rows are loaded here, and an owner's factor tables are cleared.
    ''' </summary>
    Public Sub FillByDocID(ByVal DocID As Long, ByVal ds As dsFactor, ByVal Lock As Boolean, Optional ByVal CloseConnection As Boolean = False)
        Dim com As New SqlCommand("", Me.Connection)
        com.CommandTimeout = com.Connection.ConnectionTimeout

        If TransIsMyOwn AndAlso Lock Then
            If LockTrans IsNot Nothing Then
                LockTrans.Rollback()
                LockTrans.Dispose()
                LockTrans = Nothing
            End If
            If myConnection.State = ConnectionState.Open Then myConnection.Close()
            myConnection.Open()
            LockTrans = myConnection.BeginTransaction(IsolationLevel.ReadCommitted)
            com.Transaction = LockTrans
        ElseIf OpenConn() Then
            com.Transaction = LockTrans
        End If
        Try
            ds.EnforceConstraints = False
            If TransIsMyOwn Then
                ds.AccFactor.Clear()
                ds.AccFactorDetail.Clear()
                ds.ViwAccFactorDetail.Clear()
            End If
            If DocID > 0 Then
                com.CommandText = "SELECT * FROM AccDocHeader WITH(NOLOCK) WHERE ID = " & DocID
                ds.AccDocHeader.Load(com.ExecuteReader, LoadOption.OverwriteChanges)
                com.CommandText = "SELECT * FROM AccDocItem WITH(NOLOCK) WHERE HeaderID = " & DocID
                ds.AccDocItem.Load(com.ExecuteReader, LoadOption.OverwriteChanges)
                Common.SetDataAdapterTransaction(SharedData.daFactor, LockTrans)
                SharedData.SetConnection(SharedData.daFactor, myConnection)
                If Lock AndAlso TransIsMyOwn AndAlso ds.AccFactor.DefaultView.Count > 0 Then
                    Try
                        If ds.AccFactor(0).Description.EndsWith(" ") Then
                            ds.AccFactor(0).Description = ds.AccFactor(0).Description.Trim
                        Else
                            ds.AccFactor(0).Description &= " "
                        End If
                        SharedData.daFactor.Update(ds.AccFactor)
                    Finally
                        SharedData.SetConnection(SharedData.daFactor)
                    End Try
                End If
            End If
            SharedData.FillZeroIDs(ds, com)
            ds.EnforceConstraints = False
        Finally
            If CloseConnection Then Me.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' DocItemIDs must be a parenthesised list such as "(4,7)". Returns True when any AccFactor row
    ''' has one of those DocItemID values.
    ''' </summary>
    Public Function IsDocItemForAccFactor(ByVal DocItemIDs As String) As Boolean
        Dim com As New SqlCommand("", Me.Connection)
        com.CommandTimeout = com.Connection.ConnectionTimeout
        If OpenConn() Then com.Transaction = LockTrans
        Try
            com.CommandText = "SELECT Count(*) FROM AccFactor WITH(NOLOCK) WHERE DocItemID in " & DocItemIDs
            Dim o As Object = com.ExecuteScalar()
            If o Is Nothing OrElse o Is DBNull.Value Then Return False
            Return CInt(o) > 0
        Finally
            CloseConn()
        End Try
    End Function
    ''' <summary>
    ''' Rewrites AccDocItem rows whose RelationTableID is at or above 10000000. A Factor relation
    ''' takes the ID of a linked detail row, a FactorBreif relation takes that detail's factor ID,
    ''' and any other relation takes 0. The result is then written through daDocItem.
    ''' </summary>
    Private Shared Sub UpdateRelationTableIDs(ByVal ds As dsFactor)
        'کردن شماره اولیه دفتری
        ds.AccDocItem.DefaultView.RowFilter = "RelationTableID>=10000000"
        ' Each pass rewrites every item sharing the first row's old RelationTableID. That moves
        ' them below the filter threshold and out of the view, which is how the loop ends; a new
        ' value at or above the threshold would keep a row in the view.
        While ds.AccDocItem.DefaultView.Count > 0
            Dim vr As dsFactor.AccDocItemRow = ds.AccDocItem.DefaultView(0).Row
            Dim dr As dsFactor.AccDocItemRow

            Select Case CType(vr.RelationTable, Document.RelatedObjectType)
                Case Document.RelatedObjectType.Factor
                    Dim ID As Long = -1
                    Dim OldRelationTableID As Long = vr.RelationTableID
                    ' The scan keeps the last matching item that has child detail rows, reached
                    ' through the dataset relation GetAccFactorDetailRows.
                    For i As Integer = 0 To ds.AccDocItem.DefaultView.Count - 1
                        dr = ds.AccDocItem.DefaultView(i).Row
                        If dr.RelationTableID = OldRelationTableID AndAlso dr.RelationTable = Document.RelatedObjectType.Factor _
                            AndAlso dr.GetAccFactorDetailRows.Length > 0 Then
                            ID = dr.GetAccFactorDetailRows(0).ID
                        End If
                    Next
                    Dim i2 As Integer = ds.AccDocItem.DefaultView.Count
                    ' When no matching item has a linked detail, an error message is shown and the
                    ' group is set to 0.
                    If ID = -1 Then
                        AzMsgBox.Show("به دلیل وضعیت پیش بینی نشده، ممکن است یک یا چند فاکتور فروش شما با مشکل مواجه شود" & vbNewLine & vbNewLine & "ضمن عذرخواهی از مشکل پیش آمده، خواهشمندیم جهت انجام اصلاحات لازم،این مورد را گزارش نمایید.", "خطای داخلی")
                        ID = 0
                    End If
                    i2 = ds.AccDocItem.DefaultView.Count
                    ' The loop walks backwards because assigning a value below the threshold
                    ' removes the row from the filtered DefaultView and shifts the rows after it.
                    ' Going from the end keeps the indexes still to visit valid.
                    While i2 > 0
                        i2 -= 1
                        dr = ds.AccDocItem.DefaultView(i2).Row
                        If dr.RelationTableID = OldRelationTableID AndAlso dr.RelationTable = Document.RelatedObjectType.Factor Then dr.RelationTableID = ID
                    End While
                Case Document.RelatedObjectType.FactorBreif
                    Dim ID As Long = -1
                    Dim OldRelationTableID As Long = vr.RelationTableID
                    For i As Integer = 0 To ds.AccDocItem.DefaultView.Count - 1
                        dr = ds.AccDocItem.DefaultView(i).Row
                        If dr.RelationTableID = OldRelationTableID AndAlso dr.RelationTable = Document.RelatedObjectType.FactorBreif _
                            AndAlso dr.GetAccFactorDetailRows.Length > 0 Then
                            ID = dr.GetAccFactorDetailRows(0).AccFactorRow.ID
                        End If
                    Next
                    Dim i2 As Integer = ds.AccDocItem.DefaultView.Count
                    If ID = -1 Then
                        AzMsgBox.Show("به دلیل وضعیت پیش بینی نشده، ممکن است یک یا چند فاکتور فروش شما با مشکل مواجه شود" & vbNewLine & vbNewLine & "ضمن عذرخواهی از مشکل پیش آمده، خواهشمندیم جهت انجام اصلاحات لازم،این مورد را گزارش نمایید.", "خطای داخلی")
                        ID = 0
                    End If
                    While i2 > 0
                        i2 -= 1
                        dr = ds.AccDocItem.DefaultView(i2).Row
                        If dr.RelationTableID = OldRelationTableID AndAlso dr.RelationTable = Document.RelatedObjectType.FactorBreif Then dr.RelationTableID = ID
                    End While


                Case Else
                    ' Any other relation type gets 0, which also drops the row out of the filtered
                    ' view.
                    vr.RelationTableID = 0

            End Select
        End While
        ' daDocItem joins LockTrans only when Save was called with SaveDoc True.
        SharedData.daDocItem.Update(ds.AccDocItem)
    End Sub
    ''' <summary>
    ''' Saves the whole dataset in one transaction. It drops unsaveable rows, reuses or begins
    ''' LockTrans, binds the shared adapters, writes in dependency order, rewrites document relation
    ''' IDs, and commits when the transaction is owned. It returns False on an empty dataset, a
    ''' closed connection or any error.
    ''' </summary>
    Public Function Save(ByVal ds As dsFactor, ByVal Deleted As Boolean, ByVal SaveDoc As Boolean, Optional ByVal CloseTrans As Boolean = False) As Boolean
        ' Iterates over a ToArray snapshot, because Delete on an Added row removes it from the
        ' table and would break a loop over the live collection.
        For Each f As dsFactor.AccFactorRow In ds.AccFactor.ToArray
            If f.RowState <> DataRowState.Deleted AndAlso f.RowState <> DataRowState.Detached AndAlso Not AccTypes.SaveableFactorType(CType(f.Type, FactorType)) Then
                f.Delete()
            End If
        Next
        ' Count includes rows marked Deleted, so a pure deletion still proceeds; False only when
        ' no row is left at all.
        If ds.AccFactor.Count <= 0 Then Return False
        ' A LockTrans begun by FillByID is reused, so the save runs in the same transaction that
        ' holds the row lock. An existing transaction on a closed connection cannot be used, so
        ' the save is refused.
        If LockTrans Is Nothing Then
            If myConnection.State <> ConnectionState.Open Then myConnection.Open()
            LockTrans = myConnection.BeginTransaction(IsolationLevel.ReadCommitted)
        ElseIf myConnection.State <> ConnectionState.Open Then
            AzMsgBox.Show("ارتباط با بانک اطلاعاتی وجود ندارد", "خطای داخلی")
            Return False
        End If
        'راه اندازی ترانکنش 
        Common.SetDataAdapterTransaction(SharedData.daFactor, LockTrans)
        ' daFactor and daFactorDetail always join LockTrans; the document adapters join only when
        ' SaveDoc is True, the only case in which they are updated below.
        Common.SetDataAdapterTransaction(SharedData.daFactorDetail, LockTrans)
        'اگر سند هم ذخیره شود:
        If SaveDoc Then
            Common.SetDataAdapterTransaction(SharedData.daDocHeader, LockTrans)
            Common.SetDataAdapterTransaction(SharedData.daDocItem, LockTrans)
        End If
        'تنظیم ارتباط
        SharedData.SetConnection(SharedData.daFactor, myConnection)
        SharedData.SetConnection(SharedData.daFactorDetail, myConnection)
        'اگر سند هم ذخیره شود:
        If SaveDoc Then
            SharedData.SetConnection(SharedData.daDocHeader, myConnection)
            SharedData.SetConnection(SharedData.daDocItem, myConnection)
        End If
        ' n stays -1 unless the first factor row is Added; that suppresses the number message
        ' after commit.
        Dim n As Integer = -1
        Dim NewNumber As Integer = 0
        If Not Deleted Then
            For Each fr As dsFactor.AccFactorRow In ds.AccFactor
                ' NewNumber ends as the Number of the last row that is neither deleted nor
                ' detached.
                If fr.RowState <> DataRowState.Deleted AndAlso fr.RowState <> DataRowState.Detached Then NewNumber = fr.Number
            Next
        End If

        Try
            If Deleted Then
                ' For deletion, details go before their factor headers, so child rows are removed
                ' before the parent they reference.
                SharedData.daFactorDetail.Update(ds.AccFactorDetail)
                SharedData.daFactor.Update(ds.AccFactor)
                If SaveDoc Then
                    SharedData.daDocHeader.Update(ds.AccDocHeader)
                    SharedData.daDocItem.Update(ds.AccDocItem)
                End If
            Else
                ' Checks for a number collision only when the first factor row is new. For
                ' example, if 120 is already used and the highest number in the database or the
                ' dataset is 150, the row is renumbered to 151.
                If ds.AccFactor(0).RowState = DataRowState.Added Then
                    If GetIDByNumber(NewNumber, ds.AccFactor(0).Type) > 0 Then
                        ' GetLastNumber returns a String; under Option Strict Off, "150" + 1 is
                        ' numeric addition, giving 151.
                        n = GetLastNumber(ds.AccFactor(0).Type, ds.AccFactor) + 1
                        ds.AccFactor(0).Number = n
                    Else
                        n = NewNumber
                    End If
                End If
                ' Inserts and updates go parent first: document header, document items, factor
                ' header, then details.
                If SaveDoc Then
                    SharedData.daDocHeader.Update(ds.AccDocHeader)
                    SharedData.daDocItem.Update(ds.AccDocItem)
                End If
                SharedData.daFactor.Update(ds.AccFactor)
                SharedData.daFactorDetail.Update(ds.AccFactorDetail)

            End If
            ' Runs after every adapter Update, so the detail rows it takes IDs from have already
            ' been written in this transaction.
            UpdateRelationTableIDs(ds)

            ' No adapter writes view rows, so AcceptChanges marks them Unchanged to match the
            ' saved state.
            ds.ViwAccFactorDetail.AcceptChanges()
            ' A borrowed transaction is left for its owner to commit.
            If TransIsMyOwn Then
                LockTrans.Commit()
            End If
            If Not Deleted Then
                Dim m As New TimeMessage
                ' n equal to NewNumber means the typed number was kept; n above 0 but different
                ' means it was taken and replaced by n. Both messages show through TimeMessage.
                If n = NewNumber Then
                    m.Show(AccToolsSettings.WaitMessageTime, "شماره جدید: <RED>" & NewNumber & "</RED>")
                ElseIf n > 0 Then
                    m.Show(AccToolsSettings.WaitMessageTime, "شماره " & NewNumber & " وجود داشت." & vbNewLine & " شماره «<RED> " & n & "</RED> » ایجاد گردید.")
                End If
            End If
            Return True
        Catch x As SqlException When x.Number = -2
            Common.ReportErrors(x)
            FenletorLib.azExceptionShow.Show(x, "", "این فاکتور توسط فرد دیگری اصلاح شده است." & vbNewLine & "لطفاً جهت انجام اصلاحات لازم، این مورد را گزارش نمایید.")
            Return False
        Catch ex As Exception
            ' Any other error rolls back LockTrans, including a borrowed one, before reporting.
            LockTrans.Rollback()
            FenletorLib.azExceptionShow.Show(ex, "خطای ذخیره", "")
            Common.ReportErrors(ex)
            Return False
        Finally
            ' Whether or not the commit ran, an owned transaction is disposed and the connection
            ' closed here. That ends the row lock taken by FillByID, so the next Save begins a new
            ' transaction.
            If TransIsMyOwn Then
                LockTrans.Dispose()
                LockTrans = Nothing
                myConnection.Close()
            End If
            SharedData.SetConnection(SharedData.daFactor)
            SharedData.SetConnection(SharedData.daFactorDetail)
        End Try
    End Function
    ''' <summary>
    ''' Builds the document text for one detail line from the configured template. It needs the
    ''' detail's parent factor and at least one ViwAccFactorDetail child row loaded, as FillByID
    ''' provides; otherwise the index 0 lookups throw.
    ''' </summary>
    Public Function GenerateDocDescription(ByVal dr As dsFactor.AccFactorDetailRow) As String
        Dim s As String = DetailText(dr.AccFactorRow.Type)
        ' Each "<<" and ">>" is replaced with the StandardText form of the guillemets, so the
        ' placeholder replacements below also fill templates written with double angle brackets.
        s = s.Replace("<<", Language.StandardText("«"))
        s = s.Replace(">>", Language.StandardText("»"))
        Dim QN As Decimal = dr.Request
        ' With a percentage in Oft, the quantity shows as net(gross). For example, Request 10 with
        ' Oft 20 gives 10*(100-20)/100 = 8, written "8(10)".
        If dr.Oft <> 0 Then
            Dim [ON] As Decimal = QN * (100 - dr.Oft) / 100
            'حذف اعداد اعشار
            s = s.Replace(Language.StandardText("«مقدار»"), Math.Round([ON], Common.ActualPrecision([ON], SharedData.AppConfig.Warehouse.Decimals)).ToString & "(" & Math.Round(QN, Common.ActualPrecision(QN, SharedData.AppConfig.Warehouse.Decimals)) & ")")
        Else
            'حذف اعداد اعشار
            s = s.Replace(Language.StandardText("«مقدار»"), Math.Round(QN, Common.ActualPrecision(QN, SharedData.AppConfig.Warehouse.Decimals)))
        End If
        ' Only the first view row of the detail supplies unit and item names; a NULL unit name
        ' empties its placeholder.
        If Not dr.GetViwAccFactorDetailRows(0).IsUnitNameNull Then
            s = s.Replace(Language.StandardText("«واحد»"), dr.GetViwAccFactorDetailRows(0).UnitName)
        Else
            s = s.Replace(Language.StandardText("«واحد»"), "")
        End If
        'حذف اعداد اعشار
        s = s.Replace(Language.StandardText("«مقدار2»", True), Math.Round(dr.Value2, Common.ActualPrecision(dr.Value2, SharedData.AppConfig.Warehouse.Decimals)).ToString)
        ' Each secondary-quantity placeholder is replaced in both StandardText forms, with and
        ' without the True flag, so templates in either form are filled.
        s = s.Replace(Language.StandardText("«مقدار2»"), Math.Round(dr.Value2, Common.ActualPrecision(dr.Value2, SharedData.AppConfig.Warehouse.Decimals)).ToString)
        If Not dr.GetViwAccFactorDetailRows(0).IsUnit2NameNull Then
            s = s.Replace(Language.StandardText("«واحد2»", True), dr.GetViwAccFactorDetailRows(0).Unit2Name)
            s = s.Replace(Language.StandardText("«واحد2»"), dr.GetViwAccFactorDetailRows(0).Unit2Name)
        Else
            s = s.Replace(Language.StandardText("«واحد2»", True), "")
            s = s.Replace(Language.StandardText("«واحد2»"), "")
        End If
        ' Item placeholders are replaced both raw and in StandardText form. The dash variant takes
        ' the full OrderTitle, and the plain one takes Common.GetShortAccountName of it.
        s = s.Replace("«کالا-»", dr.GetViwAccFactorDetailRows(0).OrderTitle)
        s = s.Replace(Language.StandardText("«کالا-»"), dr.GetViwAccFactorDetailRows(0).OrderTitle)
        s = s.Replace("«کالا»", Common.GetShortAccountName(dr.GetViwAccFactorDetailRows(0).OrderTitle))
        s = s.Replace(Language.StandardText("«کالا»"), Common.GetShortAccountName(dr.GetViwAccFactorDetailRows(0).OrderTitle))
        s = s.Replace("«فی»", Math.Round(dr.NetPrice, Common.ActualPrecision(dr.NetPrice, SharedData.AppConfig.Warehouse.Decimals)))
        s = s.Replace(Language.StandardText("«فی»"), Math.Round(dr.NetPrice, Common.ActualPrecision(dr.NetPrice, SharedData.AppConfig.Warehouse.Decimals)))
        s = s.Replace(Language.StandardText("«نوع فرم»"), Common.FactorFormName(dr.AccFactorRow.Type, dr.AccFactorRow.TaxIns))
        s = s.Replace(Language.StandardText("«شماره»"), dr.AccFactorRow.Number)
        s = s.Replace("«شماره دستی»", dr.AccFactorRow.UserNumber)
        s = s.Replace(Language.StandardText("«شماره دستي»"), dr.AccFactorRow.UserNumber)
        s = s.Replace("«تاریخ»", (New PersianDate(dr.AccFactorRow._Date)).Value(SharedData.AppConfig.Company.TarikhShamsi, IIf(SharedData.AppConfig.Global.ChangeDigitShapes, SharedData.AppConfig.Global.RevDate, Not SharedData.AppConfig.Global.RevDate), Not SharedData.AppConfig.Company.TarikhBaGharn, "-"))
        s = s.Replace("«تاریخ»", (New PersianDate(dr.AccFactorRow._Date)).Value(SharedData.AppConfig.Company.TarikhShamsi, IIf(SharedData.AppConfig.Global.ChangeDigitShapes, SharedData.AppConfig.Global.RevDate, Not SharedData.AppConfig.Global.RevDate), Not SharedData.AppConfig.Company.TarikhBaGharn, "-"))
        s = s.Replace(Language.StandardText("«تاریخ»"), (New PersianDate(dr.AccFactorRow._Date)).Value(SharedData.AppConfig.Company.TarikhShamsi, IIf(SharedData.AppConfig.Global.ChangeDigitShapes, SharedData.AppConfig.Global.RevDate, Not SharedData.AppConfig.Global.RevDate), Not SharedData.AppConfig.Company.TarikhBaGharn, "-"))


        s = s.Replace("«توضیحات»", dr.AccFactorRow.Description.Trim)
        s = s.Replace(Language.StandardText("«توضیحات»"), dr.AccFactorRow.Description.Trim)

        ' A single detail line always fills the count placeholder with 1.
        s = s.Replace(Language.StandardText("«تعداد»"), 1)
        ' Buyer and seller placeholders both receive PersonName, and the template decides which
        ' one appears. NULL empties both.
        If dr.AccFactorRow.IsPersonNameNull Then
            s = s.Replace(Language.StandardText("«خریدار»"), "")
            s = s.Replace(Language.StandardText("«فروشنده»"), "")
        Else
            s = s.Replace(Language.StandardText("«خریدار»"), dr.AccFactorRow.PersonName)
            s = s.Replace(Language.StandardText("«فروشنده»"), dr.AccFactorRow.PersonName)
        End If
        ' PayType True picks the cash wording; otherwise PayTime above 0 gives a PayTime-days
        ' wording and 0 gives the non-cash wording. SellType 2 picks the export wording for the
        ' sale-type placeholder.
        s = s.Replace(Language.StandardText("«شرایط فروش»"), IIf(dr.AccFactorRow.PayType, "نقدی", IIf(dr.AccFactorRow.PayTime > 0, CStr(dr.AccFactorRow.PayTime) & " روزه", "غیر نقدی")))
        s = s.Replace(Language.StandardText("«نوع فروش»"), IIf(dr.AccFactorRow.SellType = 2, "صادراتی", "داخلی"))

        ' The text is cut to 2000 characters before the final StandardText pass; for example, 2500
        ' characters keep the first 2000.
        Dim l As Integer = s.Length
        If l > 2000 Then l = 2000
        Return Language.StandardText(s.Substring(0, l), False, SharedData.AppConfig.Global.ChangeDigitShapes)
    End Function

    ''' <summary>
    ''' تشخیص متن توضیح دفتری هر ردیف فاکتور نسبتا کلی
    ''' </summary>
    ''' <param name="DescType">نوع توضیح</param>
    ''' <param name="Number">تعداد ردیف</param>
    ''' <param name="fa">ردیف فاکتور</param>
    ''' <param name="Name">نام شخص</param>
    ''' <param name="Type">نوع فاکتور</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function GenerateDocDescription(ByVal DescType As DescriptionType, ByVal Number As Integer, ByVal fa As dsFactor.AccFactorRow, ByVal Name As String, ByVal Type As AccTypes.FactorType) As String
        ' Summary text for a whole factor, from the template chosen by DescType and the factor
        ' type. Quantities and units are aggregated over fa's view rows. Number is the incoming
        ' line count and is reduced once for each excluded row.
        Dim s As String = DescText(DescType, Type)
        Dim Qn, Ws As Decimal
        Dim Un, Us As String
        Qn = 0
        Us = ""
        Un = ""
        Ws = 0
        Dim l As Integer
        For Each dr As dsFactor.ViwAccFactorDetailRow In fa.GetViwAccFactorDetailRows
            Dim ToBeDeleted As Boolean = False
            ' A row whose warehouse info Description starts with the marker text is left out of
            ' the totals and the count: Number 5 with one such row becomes 4.
            Dim acl As dsAccounts.AccListRow = SharedData.FindAccListRow(dr.OrderTotalID, dr.OrderControlID, dr.OrderDetailID1, dr.OrderDetailID2)
            If acl IsNot Nothing Then
                Dim owi As dsAccounts.AccWarehouseInfoRow = Common.GetWarehouseInfo(acl)
                If owi IsNot Nothing AndAlso Not owi.IsDescriptionNull AndAlso owi.Description.StartsWith("«خدمات»") Then
                    Number -= 1
                    ToBeDeleted = True
                End If
            End If
            If Not ToBeDeleted Then
                Qn += dr.Request
                If Not dr.IsValue2Null Then
                    Ws += dr.Value2
                End If
                If Not dr.IsUnitNameNull Then
                    ' The first non-null unit name is kept; a later different name replaces it
                    ' with a fixed mixed-units text. For example, kg, kg, box gives that text,
                    ' while kg, kg stays kg.
                    If Un = "" Then
                        Un = dr.UnitName
                    ElseIf Un <> dr.UnitName Then
                        Un = "چند واحد"
                    End If
                End If
                If Not dr.IsUnit2NameNull Then
                    If Us = "" Then
                        Us = dr.Unit2Name
                    ElseIf Us <> dr.Unit2Name Then
                        Us = "چند واحد"
                    End If
                End If
            End If
        Next

        ' The summed quantity is rounded to the precision Common.ActualPrecision derives from the
        ' warehouse decimal setting.
        s = s.Replace(Language.StandardText("«مقدار»"), Math.Round(Qn, Common.ActualPrecision(Qn, SharedData.AppConfig.Warehouse.Decimals)))
        s = s.Replace(Language.StandardText("«واحد»"), Un)

        s = s.Replace(Language.StandardText("«مقدار2»", True), Math.Round(Ws, Common.ActualPrecision(Qn, SharedData.AppConfig.Warehouse.Decimals)))
        s = s.Replace(Language.StandardText("«مقدار2»"), Math.Round(Ws, Common.ActualPrecision(Qn, SharedData.AppConfig.Warehouse.Decimals)))

        s = s.Replace(Language.StandardText("«واحد2»", True), Us)
        s = s.Replace(Language.StandardText("«واحد2»"), Us)

        s = s.Replace(Language.StandardText("«نوع فرم»"), Common.FactorFormName(CType(fa.Type, AccTypes.FactorType), fa.TaxIns))
        s = s.Replace(Language.StandardText("«شماره»"), fa.Number)
        s = s.Replace(Language.StandardText("«شماره دستی»"), fa.UserNumber)
        s = s.Replace(Language.StandardText("«شماره دستي»"), fa.UserNumber)
        s = s.Replace(Language.StandardText("«تاریخ»"), (New PersianDate(fa._Date)).Value(SharedData.AppConfig.Company.TarikhShamsi, IIf(SharedData.AppConfig.Global.ChangeDigitShapes, SharedData.AppConfig.Global.RevDate, Not SharedData.AppConfig.Global.RevDate), Not SharedData.AppConfig.Company.TarikhBaGharn, "-"))
        s = s.Replace(Language.StandardText("«تاريخ»"), (New PersianDate(fa._Date)).Value(SharedData.AppConfig.Company.TarikhShamsi, IIf(SharedData.AppConfig.Global.ChangeDigitShapes, SharedData.AppConfig.Global.RevDate, Not SharedData.AppConfig.Global.RevDate), Not SharedData.AppConfig.Company.TarikhBaGharn, "-"))
        s = s.Replace(Language.StandardText("«خریدار»"), Name)
        s = s.Replace(Language.StandardText("«خريدار»"), Name)
        s = s.Replace(Language.StandardText("«فروشنده»"), Name)
        s = s.Replace(Language.StandardText("«توضیحات»"), fa.Description.Trim)
        s = s.Replace(Language.StandardText("«توضيحات»"), fa.Description.Trim)

        ' Number is written both as digits and, through Num2Alphabet, in words.
        s = s.Replace(Language.StandardText("«تعداد»"), Number)
        s = s.Replace(Language.StandardText("«تعداد بحروف»"), FenletorLib.Tools.Num2Alphabet(Number))

        s = s.Replace(Language.StandardText("«شرایط فروش»"), IIf(fa.PayType, "نقدی", IIf(fa.PayTime > 0, CStr(fa.PayTime) & " روزه", "غیر نقدی")))
        s = s.Replace(Language.StandardText("«شرايط فروش»"), IIf(fa.PayType, "نقدی", IIf(fa.PayTime > 0, CStr(fa.PayTime) & " روزه", "غیر نقدی")))
        s = s.Replace(Language.StandardText("«نوع فروش»"), IIf(fa.SellType = 2, "صادراتی", "داخلی"))

        l = s.Length
        If l > 2000 Then l = 2000
        Return Language.StandardText(s.Substring(0, l), False, SharedData.AppConfig.Global.ChangeDigitShapes)

    End Function
    ''' <summary>
    ''' Shorthand for the Summary template.
    ''' </summary>
    Public Function GenerateDocDescription(ByVal Number As Integer, ByVal fa As dsFactor.AccFactorRow, ByVal Name As String, ByVal Type As AccTypes.FactorType) As String
        Return GenerateDocDescription(DescriptionType.Summary, Number, fa, Name, Type)
    End Function
    ''' <summary>
    ''' Buy, Refound and AmaniOrder use the Buy* template; every other type uses the sale template.
    ''' The five helpers below split the same way.
    ''' </summary>
    Private Shared Function DetailText(ByVal FormType As AccTypes.FactorType) As String
        If FormType = AccTypes.FactorType.Buy OrElse FormType = AccTypes.FactorType.Refound OrElse FormType = AccTypes.FactorType.AmaniOrder Then
            Return SharedData.AppConfig.Factor.BuyDetailText
        Else
            Return SharedData.AppConfig.Factor.DetailText
        End If
    End Function
    Private Shared Function DiscontText(ByVal FormType As AccTypes.FactorType) As String
        If FormType = AccTypes.FactorType.Buy OrElse FormType = AccTypes.FactorType.Refound OrElse FormType = AccTypes.FactorType.AmaniOrder Then
            Return SharedData.AppConfig.Factor.BuyDiscontText
        Else
            Return SharedData.AppConfig.Factor.DiscontText
        End If
    End Function
    Private Shared Function MaliatText(ByVal FormType As AccTypes.FactorType) As String
        If FormType = AccTypes.FactorType.Buy OrElse FormType = AccTypes.FactorType.Refound OrElse FormType = AccTypes.FactorType.AmaniOrder Then
            Return SharedData.AppConfig.Factor.BuyMaliatText
        Else
            Return SharedData.AppConfig.Factor.MaliatText
        End If
    End Function
    Private Shared Function PrePayText(ByVal FormType As AccTypes.FactorType) As String
        If FormType = AccTypes.FactorType.Buy OrElse FormType = AccTypes.FactorType.Refound OrElse FormType = AccTypes.FactorType.AmaniOrder Then
            Return SharedData.AppConfig.Factor.BuyPrePayText
        Else
            Return SharedData.AppConfig.Factor.PrePayText
        End If
    End Function
    Private Shared Function HamlText(ByVal FormType As AccTypes.FactorType) As String
        If FormType = AccTypes.FactorType.Buy OrElse FormType = AccTypes.FactorType.Refound OrElse FormType = AccTypes.FactorType.AmaniOrder Then
            Return SharedData.AppConfig.Factor.BuyHamlText
        Else
            Return SharedData.AppConfig.Factor.HamlText
        End If
    End Function
    Private Shared Function SumBuyerText(ByVal FormType As AccTypes.FactorType) As String
        If FormType = AccTypes.FactorType.Buy OrElse FormType = AccTypes.FactorType.Refound OrElse FormType = AccTypes.FactorType.AmaniOrder Then
            Return SharedData.AppConfig.Factor.BuySumBuyerText
        Else
            Return SharedData.AppConfig.Factor.SumBuyerText
        End If
    End Function
    ''' <summary>
    ''' Maps each DescriptionType to its template helper. A value outside the five named members
    ''' falls back to DetailText.
    ''' </summary>
    Private Shared Function DescText(ByVal DescType As DescriptionType, ByVal FormType As AccTypes.FactorType) As String
        Select Case DescType
            Case DescriptionType.Summary
                Return SumBuyerText(FormType)
            Case DescriptionType.Haml
                Return HamlText(FormType)
            Case DescriptionType.Maliat
                Return MaliatText(FormType)
            Case DescriptionType.Takhfif
                Return DiscontText(FormType)
            Case DescriptionType.PrePayment
                Return PrePayText(FormType)
            Case Else
                Return DetailText(FormType)
        End Select
    End Function

    ''' <summary>
    ''' One line of text for the whole factor, plus its total price. Totalprice is added to rather
    ''' than set, so the caller must start it at 0, as GenerateBriefArticle does.
    ''' </summary>
    Public Function GenerateDocDescription(ByVal MainRow As dsFactor.AccFactorRow, ByRef Totalprice As Decimal) As String
        Dim s As String = DetailText(MainRow.Type)
        Dim ThisUnit As String = ""
        Dim ThisName As String = ""
        Dim Price As Decimal = 0
        Dim Amount As Decimal = 0
        Dim AmountOft As Decimal = 0
        For Each dt As dsFactor.AccFactorDetailRow In MainRow.GetAccFactorDetailRows
            Dim dr = dt.GetViwAccFactorDetailRows(0)
            ' A first differing unit name replaces the unit with a fixed mixed-units text; item
            ' names are merged the same way below.
            If ThisUnit <> dr.UnitName Then
                If ThisUnit = "" Then
                    ThisUnit = dr.UnitName
                Else
                    ThisUnit = "«واحدهای مختلف»"
                End If
            End If
            If ThisName <> dr.OrderTitle Then
                If ThisName = "" Then
                    ThisName = dr.OrderTitle
                Else
                    ThisName = "«کالاهای مختلف»"
                End If
            End If
            ' Price uses 0 as "not set" and -1 as "several prices": 500 then 500 stays 500, and
            ' 500 then 600 becomes -1. A leading 0 price is treated as unset, so 0 then 500 gives
            ' 500.
            If Price <> dr.NetPrice Then
                If Price = 0 Then
                    Price = dr.NetPrice
                Else
                    Price = -1
                End If
            End If
            ' Totals run over every detail, including any whose view row differs.
            Totalprice += dt.TotalPrice
            Amount += dt.Request
            AmountOft += dt.Request * (dt.Oft / 100)
        Next
        ' With a per-line percentage the quantity prints as net(gross). For example, 10 at 20%
        ' plus 5 at 0% gives Amount 15 and AmountOft 2, written "13(15)".
        If AmountOft <> 0 Then
            'حذف اعداد اعشار
            s = s.Replace(Language.StandardText("«مقدار»"), Math.Round(Amount - AmountOft, Common.ActualPrecision(Amount - AmountOft, SharedData.AppConfig.Warehouse.Decimals)).ToString & "(" & Math.Round(Amount, Common.ActualPrecision(Amount, SharedData.AppConfig.Warehouse.Decimals)) & ")")
        Else
            'حذف اعداد اعشار
            s = s.Replace(Language.StandardText("«مقدار»"), Math.Round(Amount, Common.ActualPrecision(Amount, SharedData.AppConfig.Warehouse.Decimals)))
        End If
        s = s.Replace(Language.StandardText("«واحد»"), ThisUnit)

        s = s.Replace("«کالا-»", ThisName)
        s = s.Replace(Language.StandardText("«کالا-»"), ThisName)
        s = s.Replace("«کالا»", Common.GetShortAccountName(ThisName))
        s = s.Replace(Language.StandardText("«کالا»"), Common.GetShortAccountName(ThisName))
        ' A Price of -1 prints the fixed several-prices text in place of a number.
        s = s.Replace("«فی»", IIf(Price >= 0, Math.Round(Price, Common.ActualPrecision(Price, SharedData.AppConfig.Warehouse.Decimals)).ToString, "«چند فی»"))
        s = s.Replace(Language.StandardText("«فی»"), IIf(Price >= 0, Math.Round(Price, Common.ActualPrecision(Price, SharedData.AppConfig.Warehouse.Decimals)).ToString, "«چند فی»"))
        s = s.Replace(Language.StandardText("«نوع فرم»"), Common.FactorFormName(MainRow.Type, MainRow.TaxIns))
        s = s.Replace(Language.StandardText("«شماره»"), MainRow.Number)
        s = s.Replace(Language.StandardText("«شماره دستی»"), MainRow.UserNumber)
        s = s.Replace(Language.StandardText("«شماره دستي»"), MainRow.UserNumber)
        s = s.Replace("«تاریخ»", (New PersianDate(MainRow._Date)).Value(SharedData.AppConfig.Company.TarikhShamsi, IIf(SharedData.AppConfig.Global.ChangeDigitShapes, SharedData.AppConfig.Global.RevDate, Not SharedData.AppConfig.Global.RevDate), Not SharedData.AppConfig.Company.TarikhBaGharn, "-"))
        s = s.Replace(Language.StandardText("«تاریخ»"), (New PersianDate(MainRow._Date)).Value(SharedData.AppConfig.Company.TarikhShamsi, IIf(SharedData.AppConfig.Global.ChangeDigitShapes, SharedData.AppConfig.Global.RevDate, Not SharedData.AppConfig.Global.RevDate), Not SharedData.AppConfig.Company.TarikhBaGharn, "-"))
        If MainRow.IsPersonNameNull Then
            s = s.Replace(Language.StandardText("«خریدار»"), "")
            s = s.Replace(Language.StandardText("«فروشنده»"), "")
        Else
            s = s.Replace(Language.StandardText("«خریدار»"), MainRow.PersonName)
            s = s.Replace(Language.StandardText("«فروشنده»"), MainRow.PersonName)
        End If
        s = s.Replace(Language.StandardText("«توضیحات»"), MainRow.Description.Trim)
        s = s.Replace(Language.StandardText("«توضیحات»"), MainRow.Description.Trim)
        s = s.Replace(Language.StandardText("«تعداد»"), 1)
        s = s.Replace(Language.StandardText("«شرایط فروش»"), IIf(MainRow.PayType, "نقدی", IIf(MainRow.PayTime > 0, CStr(MainRow.PayTime) & " روزه", "غیر نقدی")))
        s = s.Replace(Language.StandardText("«نوع فروش»"), IIf(MainRow.SellType = 2, "صادراتی", "داخلی"))
        Dim l As Integer = s.Length
        If l > 2000 Then l = 2000
        Return Language.StandardText(s.Substring(0, l), False, SharedData.AppConfig.Global.ChangeDigitShapes)
    End Function
    ''' <summary>
    ''' Builds a balanced pair of document items for one detail: a debit to the goods account and a
    ''' credit to the factor's person account, both for TotalPrice and both with the same
    ''' description.
    ''' </summary>
    Public Function GenerateDetailedArticle(ByVal tr As dsFactor.AccFactorDetailRow) As dsFactor.AccDocItemDataTable
        Dim dt As New dsFactor.AccDocItemDataTable
        Dim s As String

        s = GenerateDocDescription(tr)

        Dim dr As dsFactor.AccDocItemRow = dt.NewAccDocItemRow
        ' When Common.GetCorespondAcc finds a father account for the goods account, the debit goes
        ' to that account instead.
        Dim cor As dsAccounts.AccListRow = Common.GetCorespondAcc(Common.AccountType.Father, tr.OrderTotalID, tr.OrderControlID, tr.OrderDetailID1, tr.OrderDetailID2)
        If cor Is Nothing Then
            dr.TotalID = tr.OrderTotalID
            dr.ControlID = tr.OrderControlID
            dr.DetailID1 = tr.OrderDetailID1
            dr.DetailID2 = tr.OrderDetailID2
        Else
            dr.TotalID = cor.TotalID
            dr.ControlID = cor.ControlID
            dr.DetailID1 = cor.DetailID1
            dr.DetailID2 = cor.DetailID2
        End If
        dr.Credit = 0
        dr.Debit = tr.TotalPrice
        dr.Description = s
        ' HeaderID, RelationID, ShowOrder and Updater start at 0 for the caller to set when the
        ' items are attached to a document.
        dr.RelationID = 0
        dr.HeaderID = 0
        dr.ShowOrder = 0
        dr.UpdateDate = Now
        dr.Updater = 0
        dt.AddAccDocItemRow(dr)

        dr = dt.NewAccDocItemRow
        dr.TotalID = tr.AccFactorRow.PersonTotalID
        dr.ControlID = tr.AccFactorRow.PersonControlID
        dr.DetailID1 = tr.AccFactorRow.PersonDetailID1
        dr.DetailID2 = tr.AccFactorRow.PersonDetailID2
        dr.Credit = tr.TotalPrice
        dr.Debit = 0
        dr.Description = s
        dr.RelationID = 0
        dr.HeaderID = 0
        dr.ShowOrder = 0
        dr.UpdateDate = Now
        dr.Updater = 0
        dt.AddAccDocItemRow(dr)
        Return dt
    End Function
    ''' <summary>
    ''' Builds one debit item per detail and a single credit to the person's account for their
    ''' total, so the credit equals the sum of the debits. For example, details of 300 and 200 give
    ''' debits 300 and 200 and a credit of 500.
    ''' </summary>
    Public Function GenerateBriefArticle(ByVal Row As dsFactor.AccFactorRow) As dsFactor.AccDocItemDataTable
        Dim dt As New dsFactor.AccDocItemDataTable
        Dim s As String, ss As String
        Dim dr As dsFactor.AccDocItemRow
        Dim MorajiTotalPrice As Decimal = 0
        ' This call fills MorajiTotalPrice with the sum of the details' TotalPrice; the summary
        ' text goes on the credit item.
        s = GenerateDocDescription(Row, MorajiTotalPrice)
        For Each tr As dsFactor.AccFactorDetailRow In Row.GetAccFactorDetailRows
            ss = GenerateDocDescription(tr)
            dr = dt.NewAccDocItemRow
            ' Each detail's DocItemID is set to the ID the new item row already carries before it
            ' is added, which links the detail to its item.
            tr.DocItemID = dr.ID
            Dim cor As dsAccounts.AccListRow = Common.GetCorespondAcc(Common.AccountType.Father, tr.OrderTotalID, tr.OrderControlID, tr.OrderDetailID1, tr.OrderDetailID2)
            If cor Is Nothing Then
                dr.TotalID = tr.OrderTotalID
                dr.ControlID = tr.OrderControlID
                dr.DetailID1 = tr.OrderDetailID1
                dr.DetailID2 = tr.OrderDetailID2
            Else
                dr.TotalID = cor.TotalID
                dr.ControlID = cor.ControlID
                dr.DetailID1 = cor.DetailID1
                dr.DetailID2 = cor.DetailID2
            End If
            dr.Debit = tr.TotalPrice
            dr.Credit = 0
            dr.Description = ss
            dr.RelationID = 0
            dr.HeaderID = 0
            dr.ShowOrder = 0
            dr.UpdateDate = Now
            dr.Updater = 0
            dt.AddAccDocItemRow(dr)
        Next
        dr = dt.NewAccDocItemRow
        dr.TotalID = Row.PersonTotalID
        dr.ControlID = Row.PersonControlID
        dr.DetailID1 = Row.PersonDetailID1
        dr.DetailID2 = Row.PersonDetailID2
        dr.Debit = 0
        dr.Credit = MorajiTotalPrice
        dr.Description = s
        dr.RelationID = 0
        dr.HeaderID = 0
        dr.ShowOrder = 0
        dr.UpdateDate = Now
        dr.Updater = 0
        dt.AddAccDocItemRow(dr)
        Return dt
    End Function
    ''' <summary>
    ''' Uses only the first Number details, and trs must hold at least Number elements with Number
    ''' of at least 1. For example, Number 2 over totals 100 and 40 gives a debit and a credit of
    ''' 140 each.
    ''' </summary>
    Public Function GenerateTemp2Article(ByVal Number As Integer, ByVal trs() As dsFactor.AccFactorDetailRow) As dsFactor.AccDocItemDataTable
        Dim dt As New dsFactor.AccDocItemDataTable
        Dim s As String
        Dim dr As dsFactor.AccDocItemRow
        Dim MorajiTotalPrice As Decimal = 0
        Dim i As Integer

        For i = 1 To Number
            MorajiTotalPrice += trs(i - 1).TotalPrice
        Next

        s = GenerateDocDescription(Number, trs(0).AccFactorRow, "", trs(0).AccFactorRow.Type)

        dr = dt.NewAccDocItemRow
        ' The debit account comes from the first detail's Other* fields, and the credit goes to
        ' its factor's person account.
        dr.TotalID = trs(0).OtherTotalID 'Other is forware
        dr.ControlID = trs(0).OtherControlID 'Other is Forware
        dr.DetailID1 = trs(0).OtherDetailID1 'Other is Forware
        dr.DetailID2 = trs(0).OtherDetailID2 'Other is Forware
        dr.Credit = 0
        dr.Debit = MorajiTotalPrice
        dr.Description = s
        dr.RelationID = 0
        dr.HeaderID = 0
        dr.ShowOrder = 0
        dr.UpdateDate = Now
        dr.Updater = 0
        dt.AddAccDocItemRow(dr)

        dr = dt.NewAccDocItemRow
        dr.TotalID = trs(0).AccFactorRow.PersonTotalID
        dr.ControlID = trs(0).AccFactorRow.PersonControlID
        dr.DetailID1 = trs(0).AccFactorRow.PersonDetailID1
        dr.DetailID2 = trs(0).AccFactorRow.PersonDetailID2
        dr.Credit = MorajiTotalPrice
        dr.Debit = 0
        dr.Description = s
        dr.RelationID = 0
        dr.HeaderID = 0
        dr.ShowOrder = 0
        dr.UpdateDate = Now
        dr.Updater = 0
        dt.AddAccDocItemRow(dr)


        Return dt
    End Function
    ''' <summary>
    ''' Returns the ID of the document header with this Number: from ds when already there,
    ''' otherwise by loading the header and its items from the database. Returns 0 when the header
    ''' exists in neither.
    ''' </summary>
    Public Function AddDocHeader(ByVal DocNum As Long, ByVal ds As dsFactor) As Long
        Dim com As New SqlCommand("", myConnection)
        com.CommandTimeout = com.Connection.ConnectionTimeout
        Dim dr() As dsFactor.AccDocHeaderRow = ds.AccDocHeader.Select("Number=" & DocNum)
        If dr.Length <= 0 Then
            If OpenConn() Then com.Transaction = LockTrans
            Try
                com.CommandText = "SELECT * FROM AccDocHeader WITH(NOLOCK) WHERE Number=" & DocNum
                Dim CurCount As Integer = ds.AccDocHeader.Count
                ' Comparing the row count before and after the load shows whether a header was
                ' found.
                ds.AccDocHeader.Load(com.ExecuteReader(CommandBehavior.SingleRow), LoadOption.OverwriteChanges)
                If ds.AccDocHeader.Count > CurCount Then
                    ' The newly loaded header is taken to be the last row of the table.
                    com.CommandText = "SELECT * FROM AccDocItem WITH(NOLOCK) WHERE HeaderID=" & ds.AccDocHeader(ds.AccDocHeader.Count - 1).ID
                    ds.AccDocItem.Load(com.ExecuteReader(), LoadOption.OverwriteChanges)
                    Return ds.AccDocHeader(ds.AccDocHeader.Count - 1).ID
                Else
                    Return 0
                End If
            Finally
                CloseConn()
            End Try
        Else
            Return dr(0).ID
        End If
    End Function
    ''' <summary>
    ''' Runs the ReorderFactorNumbers stored procedure with these values; see ExecuteProcedure.
    ''' </summary>
    Public Function RearrangeFactorNumbers(ByVal TheType As FactorType, ByVal StartNumber As Integer, ByVal FromNumber As Integer, ByVal ToNumber As Integer) As Integer
        Return ExecuteProcedure("ReorderFactorNumbers", TheType, StartNumber, FromNumber, ToNumber)
    End Function
    ''' <summary>
    ''' ارسال تنفیذ نوع لازم برای اجرای یک روتین
    ''' </summary>
    ''' <param name="ProcedureName">نام روتین</param>
    ''' <param name="TheType">نوع فاکتور</param>
    ''' <param name="StartNumber">شماره ابتدایی</param>
    ''' <param name="FromNumber">مرز پایینی شماره های زیر مجموعه</param>
    ''' <param name="ToNumber">مرز بالایی شماره های زیر مجموعه</param>
    ''' <returns>تعداد تغییرات</returns>
    ''' <remarks></remarks>
    Public Shared Function ExecuteProcedure(ByVal ProcedureName As String, ByVal TheType As FactorType, ByVal StartNumber As Integer, ByVal FromNumber As Integer, ByVal ToNumber As Integer) As Integer
        ' Runs on SharedData.MainConnection, outside this instance's connection and LockTrans. The
        ' connection is opened only if closed, and closed again only if opened here.
        Dim cm As New SqlCommand(ProcedureName, SharedData.MainConnection)
        cm.CommandTimeout = cm.Connection.ConnectionTimeout
        Dim OpenedHere As Boolean = False
        If SharedData.MainConnection.State = ConnectionState.Closed Then
            SharedData.MainConnection.Open()
            OpenedHere = True
        End If
        Try
            cm.CommandType = CommandType.StoredProcedure
            cm.Parameters.Add("@FormType", SqlDbType.Int)
            cm.Parameters("@FormType").Value = TheType
            cm.Parameters.Add("@StartNumber", SqlDbType.Int)
            cm.Parameters("@StartNumber").Value = StartNumber
            cm.Parameters.Add("@FromNumber", SqlDbType.Int)
            cm.Parameters("@FromNumber").Value = FromNumber
            cm.Parameters.Add("@ToNumber", SqlDbType.Int)
            cm.Parameters("@ToNumber").Value = ToNumber
            ' The scalar result is converted to Integer; no result set gives Nothing, which
            ' converts to 0.
            Return cm.ExecuteScalar
        Finally
            If OpenedHere Then SharedData.MainConnection.Close()
        End Try
    End Function

    ''' <summary>
    ''' Returns the affected-row count. Errors are reported and turned into 0, so callers cannot
    ''' tell a failure from "no rows".
    ''' </summary>
    Private Shared Function ExecuteSQL(ByVal SQLCmd As String) As Integer
        Dim cm As New SqlCommand(SQLCmd, SharedData.MainConnection)
        cm.CommandTimeout = cm.Connection.ConnectionTimeout
        Dim OpenedHere As Boolean = False
        If SharedData.MainConnection.State = ConnectionState.Closed Then
            SharedData.MainConnection.Open()
            OpenedHere = True
        End If
        Try
            Return cm.ExecuteNonQuery
        Catch ex As Exception
            Common.ReportErrors(ex)
            Return 0
        Finally
            If OpenedHere Then SharedData.MainConnection.Close()
        End Try
    End Function

    ''' <summary>
    ''' Like ExecuteSQL, but returns the first column of the first row, such as a COUNT; errors are
    ''' reported and give 0.
    ''' </summary>
    Private Shared Function ExecuteCountSQL(ByVal SQLCmd As String) As Integer
        Dim cm As New SqlCommand(SQLCmd, SharedData.MainConnection)
        cm.CommandTimeout = cm.Connection.ConnectionTimeout
        Dim OpenedHere As Boolean = False
        If SharedData.MainConnection.State = ConnectionState.Closed Then
            SharedData.MainConnection.Open()
            OpenedHere = True
        End If
        Try
            Return cm.ExecuteScalar
        Catch ex As Exception
            Common.ReportErrors(ex)
            Return 0
        Finally
            If OpenedHere Then SharedData.MainConnection.Close()
        End Try
    End Function

    ''' <summary>
    ''' For factors of the listed Types with Number between FactorFrom and FactorTo inclusive,
    ''' deletes their details' document items with RelationTable 12 or 13. It then zeroes the
    ''' details' DocItemID and DocItemRelationID. Each statement runs on its own, and only the first
    ''' one's row count is returned.
    ''' </summary>
    Public Shared Function DeleteDocs(ByVal FactorFrom As Long, ByVal FactorTo As Long, ByVal Types As String) As Integer
        Dim i As Integer
        i = ExecuteSQL("delete AccDocItem where RelationTable in (12,13) and RelationTableID in (Select ID from AccFactorDetail where FactorID in (Select ID from AccFactor where Type in (" & Types & ") AND Number Between " & FactorFrom & " and " & FactorTo & " ))")
        ExecuteSQL("update AccFactorDetail set DocItemID=0,DocItemRelationID=0 where (DocItemID<>0 or DocItemRelationID<>0) and FactorID in (Select ID from AccFactor where Type in (" & Types & ") AND Number Between " & FactorFrom & " and " & FactorTo & " )")
        Return i

    End Function
    Public Function DeleteFull(ByVal FactorID As Long, Optional ByVal OnlyRelation As Boolean = False, Optional ByVal Deleteware As Boolean = True, Optional ByVal DeleteSellFactor As Boolean = True) As Boolean
        Dim cm As New SqlCommand("DeleteFactorAndRelations", SharedData.MainConnection)
        cm.CommandTimeout = cm.Connection.ConnectionTimeout
        Dim OpenedHere As Boolean = False
        If SharedData.MainConnection.State = ConnectionState.Closed Then
            SharedData.MainConnection.Open()
            OpenedHere = True
        End If
        Try
            cm.CommandType = CommandType.StoredProcedure
            cm.Parameters.Add("@FactorID", SqlDbType.BigInt)
            cm.Parameters("@FactorID").Value = FactorID
            cm.Parameters.Add("@OnlyRelation", SqlDbType.Bit)
            cm.Parameters("@OnlyRelation").Value = IIf(OnlyRelation, 1, 0)
            cm.Parameters.Add("@fNotWare", SqlDbType.Bit)
            cm.Parameters("@fNotWare").Value = IIf(Deleteware, 0, 1)
            cm.Parameters.Add("@fNotSellFactor", SqlDbType.Bit)
            cm.Parameters("@fNotSellFactor").Value = IIf(DeleteSellFactor, 0, 1)
            ' The procedure's scalar result is converted to Boolean; any error is reported and
            ' gives False.
            Return cm.ExecuteScalar
        Catch ex As Exception
            Common.ReportErrors(ex)
            Return False
        Finally
            If OpenedHere Then SharedData.MainConnection.Close()
        End Try
    End Function

    ''' <summary>
    ''' True only when the UPDATE affects exactly one row; a missing ID or a failed statement,
    ''' reported as 0 by ExecuteSQL, gives False.
    ''' </summary>
    Public Function UpdateUID(ByVal FactorID As Long, ByVal UID As Guid, ByVal TaxUID As Guid, ByVal Ins As Integer, ByVal Taxid As String, ByVal Irtaxid As String) As Boolean
        Return IIf(ExecuteSQL("update AccFactor set UID='" & UID.ToString & "', TaxUID='" & TaxUID.ToString & "', TaxIns=" & Ins.ToString & ",Taxid='" & SqlText(Taxid) & "',Irtaxid='" & SqlText(Irtaxid) & "' where ID=" & FactorID) = 1, True, False)
    End Function
    ''' <summary>
    ''' Sets UID and TaxUID only when the factor exists and the second count finds its TaxUID either
    ''' NULL or equal to the cast value in the query. Returns True once that update has been issued,
    ''' whatever the update's own outcome.
    ''' </summary>
    Public Function UpdateUIDIfEmpty(ByVal FactorID As Long, ByVal UID As Guid, ByVal TaxUID As Guid) As Boolean
        If ExecuteCountSQL("select Count(*) from AccFactor where ID=" & FactorID) = 1 Then
            If ExecuteCountSQL("select Count(*) from AccFactor where ID=" & FactorID & " AND (TaxUID is null OR TaxUID = CAST(0x0 AS UNIQUEIDENTIFIER))") = 1 Then
                ExecuteSQL("update AccFactor set UID='" & UID.ToString & "', TaxUID='" & TaxUID.ToString & "' where ID=" & FactorID)
                Return True
            Else
                Return False
            End If
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Loads the tax header, body rows and result rows for one factor ID into ds. Errors are shown
    ''' and reported and give False.
    ''' </summary>
    Public Function LoadLog(ByVal ds As dsTax, ByVal ID As Long) As Boolean
        Dim com As New SqlCommand("", Me.Connection)
        com.CommandTimeout = com.Connection.ConnectionTimeout
        ' OpenConn's result is not used, so these commands never join LockTrans.
        OpenConn()
        Try
            ds.EnforceConstraints = False
            com.CommandText = "Select * from TaxFactorHeader where ID=" & ID
            ds.TaxFactorHeader.Load(com.ExecuteReader(), LoadOption.OverwriteChanges)
            com.CommandText = "Select * from TaxFactorBody where HeaderID=" & ID
            ds.TaxFactorBody.Load(com.ExecuteReader(), LoadOption.OverwriteChanges)
            ' Each result row is given a HeaderID column equal to ID, so it can relate to the
            ' loaded header; results are matched through the header's ReferenceNumber.
            com.CommandText = "Select " & ID & " as HeaderID, * from TaxResults where ReferenceNumber IN (select ReferenceNumber  from TaxFactorHeader where ID=" & ID & ")"
            ds.TaxResults.Load(com.ExecuteReader(), LoadOption.OverwriteChanges)
            Return True
        Catch ex As Exception
            FenletorLib.azExceptionShow.Show(ex, "خطای بازخوانی اطلاعات مرتبط با فاکتور" & ID)
            Common.ReportErrors(ex)
            Return False
        Finally
            CloseConn()
        End Try
    End Function
    ''' <summary>
    ''' Writes one tax header, its body rows and its matching result rows as separate INSERT
    ''' statements through ExecuteSQL, each stamped with the current time and
    ''' PublicValues.CurUser.ID.
    ''' </summary>
    Public Function SaveLog(ByVal HeaderRow As dsTax.FactorHeaderRow) As Boolean
        'TaxFactorHeader
        Dim s As String
        Try
            With HeaderRow
                ' Text values pass through SqlText, Unicode columns use N'' literals, and dates
                ' are written with the invariant culture as yyyy/MM/dd HH:mm:ss for Convert style
                ' 111.
                s = "INSERT INTO [dbo].[TaxFactorHeader] ([ID],[Number],[UserNumber],[Taxid],[Date],[DatePer],[Indatim],[CreateDate],[CreateDatePer],[Indati2m],[Inty],[Inno],[Irtaxid],[Inp],[Ins],[Tins],[Description],[UpdateDate],[Updater],[Tob],[Bid],[Tinb],[Sbc],[Bpc],[Bbc],[Ft],[Bpn],[Scln],[Scc],[Crn],[Billid],[PersonTitle],[TprdisTotalPrice],[TdisDiscont],[Tadis],[TvamMaliatAfzodeh],[TodamSayerMaliat],[TbillPaid],[Setm],[CapNaghdi],[InspNesieh],[TvopPaiedTax],[Tax17],[Cdcn],[Cdcd],[Tonw],[Torv],[Tocv],[UID],[ReferenceNumber],[InsertDate],[Inserter]) VALUES  (" & .ID & "," & .Number.ToString & "," & .UserNumber.ToString & ",'" & SqlText(.Taxid) & "',Convert(datetime, '" & ._Date.ToString("yyyy/MM/dd HH:mm:ss", Globalization.CultureInfo.InvariantCulture) & "', 111),'" & SqlText(.DatePer) & "'," & .Indatim.ToString & ",Convert(datetime, '" & .CreateDate.ToString("yyyy/MM/dd HH:mm:ss", Globalization.CultureInfo.InvariantCulture) & "', 111),'" & SqlText(.CreateDatePer) & "'," & .Indati2m.ToString & "," & .Inty.ToString & ",'" & SqlText(.Inno) & "','" & SqlText(.Irtaxid) & "'," & .Inp.ToString & "," & .Ins.ToString & ",'" & SqlText(.Tins) & "','" & SqlText(.Description) & "',Convert(datetime, '" & .UpdateDate.ToString("yyyy/MM/dd HH:mm:ss", Globalization.CultureInfo.InvariantCulture) & "', 111)," & .Updater.ToString & "," & .Tob.ToString & ",'" & SqlText(.Bid) & "','" & SqlText(.Tinb) & "','" & SqlText(.Sbc) & "','" & SqlText(.Bpc) & "','" & SqlText(.Bbc) & "'," & .Ft.ToString & ",'" & SqlText(.Bpn) & "','" & SqlText(.Scln) & "','" & SqlText(.Scc) & "','" & SqlText(.Crn) & "','" & SqlText(.Billid) & "',N'" & SqlText(.PersonTitle) & "'," & .TprdisTotalPrice.ToString & "," & .TdisDiscont.ToString & "," & .Tadis.ToString & "," & .TvamMaliatAfzodeh.ToString & "," & .TodamSayerMaliat.ToString & "," & .TbillPaid.ToString & "," & .Setm.ToString & "," & .CapNaghdi.ToString & "," & .InspNesieh.ToString & "," & .TvopPaiedTax.ToString & "," & .Tax17.ToString & ",'" & SqlText(.Cdcn) & "'," & .Cdcd.ToString & "," & .Tonw.ToString & "," & .Torv.ToString & "," & .Tocv.ToString & ",'" & .UID.ToString & "','" & .ReferenceNumber.ToString & "',Convert(datetime, '" & Now.ToString("yyyy/MM/dd HH:mm:ss", Globalization.CultureInfo.InvariantCulture) & "', 111)," & PublicValues.CurUser.ID & ")"
            End With
            ' Body and result rows are written only when the header insert reports at least one
            ' row. ExecuteSQL returns 0 on error, so a failed header insert skips the rest but
            ' still returns True.
            If ExecuteSQL(s) > 0 Then
                For Each bdr As dsTax.FactorBodyRow In HeaderRow.GetFactorBodyRows
                    With bdr
                        ' IDENT_CURRENT returns the last identity value generated for
                        ' TaxFactorHeader by any session, which becomes each body row's
                        ' HeaderLogID.
                        ExecuteSQL("INSERT INTO [dbo].[TaxFactorBody] ([HeaderLogID]," & vbTab & "[HeaderID]," & vbTab & "[Sstid],[Sstt],[Mu],[Am],[Fee],[Cfee],[Cut],[Exr],[Prdis],[Dis],[Adis],[Vra],[Vam],[Odt],[Odr],[Odam],[Olt],[Olr],[Olam],[Consfee],[Spro],[Bros],[Tcpbs],[Cop],[Vop],[Bsrn],[Tsstam],[Nw],[Ssrv],[Sscv],[InsertDate],[Inserter]) VALUES  (IDENT_CURRENT('TaxFactorHeader')," & .HeaderID & ",'" & SqlText(.Sstid) & "',N'" & SqlText(.Sstt) & "','" & SqlText(.Mu) & "'," & .Am.ToString & "," & .Fee.ToString & "," & .Cfee.ToString & ",'" & SqlText(.Cut) & "'," & .Exr.ToString & "," & .Prdis.ToString & "," & .Dis.ToString & "," & .Adis.ToString & "," & .Vra.ToString & "," & .Vam.ToString & ",'" & SqlText(.Odt) & "'," & .Odr.ToString & "," & .Odam.ToString & ",'" & SqlText(.Olt) & "'," & .Olr.ToString & "," & .Olam.ToString & "," & .Consfee.ToString & "," & .Spro.ToString & "," & .Bros.ToString & "," & .Tcpbs.ToString & "," & .Cop.ToString & "," & .Vop.ToString & ",'" & SqlText(.Bsrn) & "'," & .Tsstam.ToString & "," & .Nw.ToString & "," & .Ssrv.ToString & "," & .Sscv.ToString & ",Convert(datetime,'" & Now.ToString("yyyy/MM/dd HH:mm:ss", Globalization.CultureInfo.InvariantCulture) & "', 111)," & PublicValues.CurUser.ID & ")")
                    End With
                Next
                ' Result rows are read from the header's DataSet, filtered by the header's
                ' ReferenceNumber; a detached header row writes none.
                If HeaderRow.Table.DataSet IsNot Nothing Then
                    For Each rdr As dsTax.ResultsRow In CType(HeaderRow.Table.DataSet, dsTax).Results.Select("ReferenceNumber='" & HeaderRow.ReferenceNumber.ToString & "'")
                        With rdr
                            ExecuteSQL("INSERT INTO [dbo].[TaxResults] ([UID],[ReferenceNumber],[Status],[FAILED],[ConfirmationReferenceId],[Type],[code],[msg],[detail],[InsertDate],[Inserter]) VALUES  ('" & .UID.ToString & "','" & .ReferenceNumber.ToString & "','" & SqlText(.Status) & "'," & IIf(.FAILED, 0, 1) & ",'" & .ConfirmationReferenceId.ToString & "','" & .Type & "','" & .code & "',N'" & SqlText(.msg) & "','" & SqlText(.Detail.ToString) & "',Convert(datetime,'" & Now.ToString("yyyy/MM/dd HH:mm:ss", Globalization.CultureInfo.InvariantCulture) & "', 111)," & PublicValues.CurUser.ID & ")")
                        End With
                    Next
                End If

            End If
            Return True
        Catch ex As Exception
            FenletorLib.azExceptionShow.Show(ex, "خطای ذخیره")
            Common.ReportErrors(ex)
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Lists the factors whose IrID is this FactorID, joining a status text and Number for each row
    ''' with a non-NULL TaxIns using " - ". A status outside the three cases still adds the
    ''' separator. Errors return an error text followed by the exception message.
    ''' </summary>
    Public Function GetStatus(ByVal FactorID As Long) As String
        Dim MSG As String = ""
        Dim com As New SqlCommand("Select ID, Number, TaxIns from AccFactor WITH(NOLOCK) where IrID = " & FactorID, Me.Connection)
        com.CommandTimeout = com.Connection.ConnectionTimeout
        If OpenConn() Then com.Transaction = LockTrans
        Try
            ' Column 1 is read as Int64 and column 2 as Int32, so Number must be bigint and TaxIns
            ' int, or the Get calls throw.
            Dim dr As SqlDataReader = com.ExecuteReader(CommandBehavior.Default)
            While dr.Read
                If Not dr.IsDBNull(2) Then
                    If MSG.Length > 0 Then MSG &= " - "
                    Select Case dr.GetInt32(2)
                        Case AccTypes.TaxStatus.Edit
                            MSG &= "اصلاح با " & dr.GetInt64(1)
                        Case AccTypes.TaxStatus.CreditOff
                            MSG &= "ابطال با " & dr.GetInt64(1)
                        Case AccTypes.TaxStatus.Back
                            MSG &= "برگشت با " & dr.GetInt64(1)
                    End Select
                End If
            End While
            ' The reader is closed before the connection, since CloseConn would fail to close a
            ' connection with an open reader attached.
            dr.Close()
            Return MSG
        Catch ex As Exception
            Common.ReportErrors(ex)
            Return "خطا:" & ex.Message
        Finally
            CloseConn()
        End Try
    End Function
    ''' <summary>
    ''' آیا ارسال فاکتور موفق بوده یا خیر
    ''' </summary>
    ''' <param name="factorID"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function TaxSendSuccess(ByVal factorID As Long) As Boolean
        ' True when at least one TaxResults row for the factor's tax header ReferenceNumber has a
        ' Status of SUCCESS after LTRIM; errors are reported and give False.
        Dim com As New SqlCommand("", Me.Connection)
        com.CommandTimeout = com.Connection.ConnectionTimeout
        If OpenConn() Then com.Transaction = LockTrans
        Try
            com.CommandText = "Select Count(*) from TaxResults where ReferenceNumber in (select ReferenceNumber from TaxFactorHeader where id=" & factorID & ") and LTRIM(Status) = 'SUCCESS'"
            Dim o As Object = com.ExecuteScalar()
            If o Is Nothing OrElse o Is DBNull.Value Then Return False
            Return CInt(o) > 0
        Catch ex As Exception
            Common.ReportErrors(ex)
            Return False
        Finally
            CloseConn()
        End Try
    End Function


End Class
