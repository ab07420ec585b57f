Imports AccWinData.dsDoc
Imports System.Data.SqlClient
Imports AccWin.AccTools
Imports AccWinData
Partial Public Class Document
    Implements IDisposable

#Region "Methods"
    ''' <summary>
    ''' Returns the Number of the header whose ID matches, or -1 when no row exists or its Number is
    ''' NULL. The command joins LockTrans whenever OpenConn reports True, and CloseConn runs in
    ''' Finally so the connection is released even when the query throws.
    ''' </summary>
    Public Function GetNumberByID(ByVal ID As Long) As Long
        SecLog.SaveLog("Document GetNumberByID ID=" & ID)
        Using cmd As New SqlClient.SqlCommand("SELECT Number FROM AccDocHeader WITH(NOLOCK) WHERE ID=" & ID, myConnection)
            ' The command timeout follows the connection's own timeout, so long queries are
            ' limited to the same number of seconds as opening the connection.
            cmd.CommandTimeout = cmd.Connection.ConnectionTimeout
            If OpenConn() Then cmd.Transaction = LockTrans
            Try
                Dim d As Object = cmd.ExecuteScalar
                If d Is Nothing OrElse d Is DBNull.Value Then Return -1
                Return CLng(d)
            Finally
                CloseConn()
            End Try
        End Using
    End Function

    ''' <summary>
    ''' Reads the DocDate of one header by ID. When the row is missing or the date is NULL, it
    ''' returns the fixed date 1753-01-01 instead of throwing, so callers must compare against that
    ''' value.
    ''' </summary>
    Public Function GetDate(ByVal ID As Long) As Date
        SecLog.SaveLog("Document GetDate ID=" & ID)
        Using cmd As New SqlClient.SqlCommand("SELECT DocDate FROM AccDocHeader WITH(NOLOCK) WHERE ID=" & ID, myConnection)
            cmd.CommandTimeout = cmd.Connection.ConnectionTimeout
            If OpenConn() Then cmd.Transaction = LockTrans
            Try
                Dim d As Object = cmd.ExecuteScalar
                If d Is Nothing OrElse d Is DBNull.Value Then Return New Date(1753, 1, 1)
                Return CDate(d)
            Finally
                CloseConn()
            End Try
        End Using
    End Function

    ''' <summary>
    ''' Works like GetDate but matches on Number. If several headers shared a Number, ExecuteScalar
    ''' would return the date from whichever row came first.
    ''' </summary>
    Public Function GetDateByNumber(ByVal [Number] As Long) As Date
        SecLog.SaveLog("Document GetDateByNumber ID=" & [Number])
        Using cmd As New SqlClient.SqlCommand("SELECT DocDate FROM AccDocHeader WITH(NOLOCK) WHERE Number=" & [Number], myConnection)
            cmd.CommandTimeout = cmd.Connection.ConnectionTimeout
            If OpenConn() Then cmd.Transaction = LockTrans
            Try
                Dim d As Object = cmd.ExecuteScalar
                If d Is Nothing OrElse d Is DBNull.Value Then Return New Date(1753, 1, 1)
                Return CDate(d)
            Finally
                CloseConn()
            End Try
        End Using
    End Function

    ''' <summary>
    ''' ExecuteScalar keeps only the first row, so the descending sort gives the ID of the closest
    ''' lower Number. For example, with Numbers 5, 7 and 9 and an input of 8, the rows come back as
    ''' 7 then 5, and the ID of 7 is returned. The result is -1 when nothing lies below.
    ''' </summary>
    Public Function GetPrevNumberID(ByVal [Number] As Long) As Long
        Using cmd As New SqlClient.SqlCommand("SELECT ID FROM AccDocHeader WITH(NOLOCK) WHERE Number <" & [Number] & " ORDER BY Number DESC", myConnection)
            cmd.CommandTimeout = cmd.Connection.ConnectionTimeout
            If OpenConn() Then cmd.Transaction = LockTrans
            Try
                Dim d As Object = cmd.ExecuteScalar
                If d Is Nothing OrElse d Is DBNull.Value Then Return -1
                Return CLng(d)
            Finally
                CloseConn()
            End Try
        End Using
    End Function

    ''' <summary>
    ''' This mirrors GetPrevNumberID. The ascending sort gives the ID of the closest higher Number.
    ''' With Numbers 5, 7 and 9 and an input of 7, the ID of 9 is returned, and -1 when nothing lies
    ''' above.
    ''' </summary>
    Public Function GetNextNumberID(ByVal [Number] As Long) As Long
        Using cmd As New SqlClient.SqlCommand("SELECT ID FROM AccDocHeader WITH(NOLOCK) WHERE Number >" & [Number] & " ORDER BY Number ASC", myConnection)
            cmd.CommandTimeout = cmd.Connection.ConnectionTimeout
            If OpenConn() Then cmd.Transaction = LockTrans
            Try
                Dim d As Object = cmd.ExecuteScalar
                If d Is Nothing OrElse d Is DBNull.Value Then Return -1
                Return CLng(d)
            Finally
                CloseConn()
            End Try
        End Using
    End Function

    ''' <summary>
    ''' Detects a row lock held by another transaction by comparing two reads. READPAST skips locked
    ''' rows, while NOLOCK sees them.
    ''' </summary>
    Public Function IsLockedID(ByVal ID As Long) As Boolean
        SecLog.SaveLog("Document IsLocked ID=" & ID)
        Using cmd As New SqlClient.SqlCommand("", myConnection)
            cmd.CommandTimeout = cmd.Connection.ConnectionTimeout
            If OpenConn() Then cmd.Transaction = LockTrans
            Try
                cmd.CommandText = "SELECT ID FROM AccDocHeader WITH(READPAST) WHERE ID=" & ID
                Dim d As Object = cmd.ExecuteScalar
                ' READPAST found nothing. The row is either locked or absent, and the NOLOCK read
                ' below tells the two apart.
                If d Is Nothing OrElse d Is DBNull.Value Then
                    cmd.CommandText = "SELECT ID FROM AccDocHeader WITH(NOLOCK) WHERE ID=" & ID
                    d = cmd.ExecuteScalar
                    ' The row exists but READPAST skipped it, so it counts as locked. A row that
                    ' is absent from both reads falls through and returns False.
                    If Not (d Is Nothing OrElse d Is DBNull.Value) Then
                        SecLog.SaveLog("Document IsLocked=True")
                        Return True
                    End If
                End If
                SecLog.SaveLog("Document IsLocked=False")
                Return False
            Finally
                CloseConn()
            End Try
        End Using
    End Function

    ''' <summary>
    ''' Because this uses READPAST, a row locked by another transaction reads as missing and gives
    ''' False. Otherwise the result is True exactly when the stored IsPermanent value equals 0.
    ''' </summary>
    Public Function IsPermanent(ByVal ID As Long) As Boolean
        SecLog.SaveLog("Document IsPermanent ID=" & ID)
        Using cmd As New SqlClient.SqlCommand("", myConnection)
            cmd.CommandTimeout = cmd.Connection.ConnectionTimeout
            If OpenConn() Then cmd.Transaction = LockTrans
            Try
                cmd.CommandText = "SELECT IsPermanent FROM AccDocHeader WITH(READPAST) WHERE ID=" & ID
                Dim d As Object = cmd.ExecuteScalar
                If d Is Nothing OrElse d Is DBNull.Value Then Return False
                Return CShort(d) = 0
            Finally
                CloseConn()
            End Try
        End Using
    End Function

    ''' <summary>
    ''' Does the same lock test as IsLockedID but starts from a Number. The first READPAST read
    ''' turns the Number into an ID.
    ''' </summary>
    Public Function IsLockedNum(ByVal [Number] As Long) As Boolean
        SecLog.SaveLog("Document IsLocked Number=" & [Number])
        Using cmd As New SqlClient.SqlCommand("", myConnection)
            cmd.CommandTimeout = cmd.Connection.ConnectionTimeout
            If OpenConn() Then cmd.Transaction = LockTrans
            Try
                cmd.CommandText = "SELECT ID FROM AccDocHeader WITH(READPAST) WHERE Number=" & [Number]
                Dim d As Object = cmd.ExecuteScalar
                ' When an ID was found, it is read again through READPAST by ID. If that read
                ' comes back empty, the NOLOCK fallback below reports the document as locked.
                If Not d Is Nothing Then
                    cmd.CommandText = "SELECT ID FROM AccDocHeader WITH(READPAST) WHERE ID=" & d
                    d = cmd.ExecuteScalar
                End If
                If d Is Nothing OrElse d Is DBNull.Value Then
                    ' The fallback checks by Number with NOLOCK. Any match here means READPAST
                    ' skipped a row that exists.
                    cmd.CommandText = "SELECT ID FROM AccDocHeader WITH(NOLOCK) WHERE Number=" & [Number]
                    d = cmd.ExecuteScalar
                    If Not (d Is Nothing OrElse d Is DBNull.Value) Then
                        SecLog.SaveLog("Document IsLocked=True")
                        Return True
                    End If
                End If
                SecLog.SaveLog("Document IsLocked=False")
                Return False
            Finally
                CloseConn()
            End Try
        End Using
    End Function

    ''' <summary>
    ''' Reads with NOLOCK, so rows that are locked or uncommitted in other transactions still count
    ''' as existing.
    ''' </summary>
    Public Function IsExistNum(ByVal [Number] As Long) As Boolean
        Using cmd As New SqlClient.SqlCommand("", myConnection)
            cmd.CommandTimeout = cmd.Connection.ConnectionTimeout
            If OpenConn() Then cmd.Transaction = LockTrans
            Try
                cmd.CommandText = "SELECT ID FROM AccDocHeader WITH(NOLOCK) WHERE Number=" & [Number]
                Dim d As Object = cmd.ExecuteScalar
                If d Is Nothing OrElse d Is DBNull.Value Then
                    Return False
                End If
                Return True
            Finally
                CloseConn()
            End Try
        End Using
    End Function

    ''' <summary>
    ''' Returns the header row with the latest UpdateDate, or Nothing when the table is empty. The
    ''' row is loaded into a new typed table, so it is not attached to any caller's dataset.
    ''' </summary>
    Public Function GetLastDoc() As dsDoc.AccDocHeaderRow
        Using cmd As New SqlClient.SqlCommand("SELECT TOP 1 * FROM AccDocHeader WITH(NOLOCK) ORDER BY UpdateDate DESC", myConnection)
            cmd.CommandTimeout = cmd.Connection.ConnectionTimeout
            Dim dt As New dsDoc.AccDocHeaderDataTable

            If OpenConn() Then cmd.Transaction = LockTrans
            Try
                ' The SequentialAccess reader streams each row's columns in order, and Load
                ' consumes them in that order.
                dt.Load(cmd.ExecuteReader(CommandBehavior.SequentialAccess), LoadOption.OverwriteChanges)
                If dt.Count > 0 Then Return dt(0)
                Return Nothing
            Finally
                CloseConn()
            End Try
        End Using
    End Function

    ''' <summary>
    ''' Loads the matching headers into a fresh dsDoc through the Sub overload. Select with no
    ''' filter then returns every row of that table as a typed array.
    ''' </summary>
    Public Function [Select](ByVal WhereStr As String) As dsDoc.AccDocHeaderRow()
        SecLog.SaveLog("Document [Select] WhereStr=" & WhereStr)
        Dim MainDS As New dsDoc
        [Select](WhereStr, MainDS)
        Return CType(MainDS.AccDocHeader.Select, dsDoc.AccDocHeaderRow())
    End Function

    ''' <summary>
    ''' WhereStr is placed directly after WHERE as raw SQL. It must therefore be a complete,
    ''' non-empty predicate, or the query fails.
    ''' </summary>
    Public Sub [Select](ByVal WhereStr As String, ByVal ds As dsDoc)
        SecLog.SaveLog("Document [Select] WhereStr=" & WhereStr)
        Using cmd As New SqlClient.SqlCommand("SELECT * FROM AccDocHeader WITH(NOLOCK) WHERE " & WhereStr, myConnection)
            cmd.CommandTimeout = cmd.Connection.ConnectionTimeout

            If OpenConn() Then cmd.Transaction = LockTrans
            Try
                ' With OverwriteChanges, rows already in ds that have the same key are replaced by
                ' the database values when the table has a primary key. New rows are added
                ' alongside them.
                ds.AccDocHeader.Load(cmd.ExecuteReader, LoadOption.OverwriteChanges)
            Finally
                CloseConn()
            End Try
        End Using
        ' The logged count covers every row in ds.AccDocHeader, including any that were there
        ' before this call.
        SecLog.SaveLog("Document [Select] END AccDocHeaderCount=" & ds.AccDocHeader.Count)
    End Sub
#End Region

End Class
