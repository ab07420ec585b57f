' Read-only lookups over warehouse documents (AccWarehouse headers and their AccWarehouseDetails
' rows), plus a few factor and sell-factor values, each answered by one or two scalar queries.
' Every method builds its SQL by concatenating the argument values into the text, sets the timeout
' from Connection, attaches the command to the shared LockTrans transaction when OpenConn()
' returns True, and calls CloseConn() in Finally, so each call opens and closes around itself. A
' NULL or missing result becomes a sentinel that depends on the method: 0, -1, "0", "" or Now.
' Reads use NOLOCK and may see uncommitted rows, while IsLocked and IsWareCountLocked compare a
' READPAST read with a NOLOCK read. Several label methods turn the database-built
' number-and-warehouse text into a configured warehouse name.
Imports AccWin.AccTools
Imports System.Data.SqlClient
Imports AccWin.AccTools.Const
Imports AccWin.AccTools.SharedData
Imports AccWinData
Imports FenletorLib
Imports System.Data
Imports AccWinData.dsDoc
Partial Public Class Warehouse
    Implements IDisposable

#Region " Begin Get "
    ''' <summary>
    ''' Returns the lowest document Number of the given type in one warehouse, or 0 when that
    ''' warehouse has no such documents.
    ''' </summary>
    Public Function GetFirstNumber(ByVal Type As AccTypes.WarehouseType, ByVal WaherhouseID As Long) As Long
        Dim cmd As SqlCommand

        ' InOROut matches both the type code and the code plus 1000, so Type = 2 matches rows with
        ' 2 or 1002; the same pair filter appears in the other number-navigation queries.
        cmd = New SqlCommand("SELECT min(Number) as Number FROM AccWarehouse WITH(NOLOCK) WHERE InOROut in (" & CInt(Type) & "," & CInt(Type) + 1000 & ") AND WarehouseID=" & WaherhouseID, Connection)
        cmd.CommandTimeout = Connection.ConnectionTimeout
        ' When OpenConn() returns True the command joins LockTrans, so it runs inside that
        ' transaction; otherwise it runs with no transaction set.
        If OpenConn() = True Then
            cmd.Transaction = LockTrans
        End If
        Try
            Dim obj As Object = cmd.ExecuteScalar()
            If obj Is Nothing OrElse obj Is DBNull.Value Then
                Return 0
            Else
                ' The Object from ExecuteScalar is converted implicitly to the declared return
                ' type; the other lookups below use the same implicit conversion.
                Return obj
            End If
        Finally
            CloseConn()
        End Try
    End Function
    ''' <summary>
    ''' String form of GetLastNumber; gives "0" when both tables are empty.
    ''' </summary>
    Public Function GetLastNumberStr() As String
        Return GetLastNumber.ToString
    End Function

    Public Function GetLastNumber() As Long
        ' Takes the larger of the two table maxima: with AccWarehouse at 120 and AccDocHeader (ID
        ' > 0 only) at 95 the result is 120. UNION can yield one or two rows, and the outer max
        ' reduces them to one value, which is NULL only when both sides are NULL.
        Dim cmd As SqlCommand = New SqlCommand("select max(Number) as Number FROM (SELECT max(Number) as Number FROM AccWarehouse WITH(NOLOCK) UNION select max(Number) as Number FROM AccDocHeader WITH(NOLOCK) WHERE ID>0) t", Connection)
        cmd.CommandTimeout = Connection.ConnectionTimeout
        If OpenConn() = True Then
            cmd.Transaction = LockTrans
        End If
        Try
            Dim Obj As Object = cmd.ExecuteScalar()
            If Obj Is Nothing OrElse Obj Is DBNull.Value Then
                Return 0
            Else
                Return Obj
            End If
        Finally
            CloseConn()
        End Try

    End Function
    ''' <summary>
    ''' Returns the Date of the details row with the highest ID, which is the most recently inserted
    ''' row rather than the latest date, or Now when the table is empty.
    ''' </summary>
    Public Function GetLastRecDate() As Date
        Dim cmd As SqlCommand = New SqlCommand("SELECT Top 1 [Date] FROM AccWarehouseDetails WITH(NOLOCK) ORDER BY ID DESC", Connection)
        cmd.CommandTimeout = Connection.ConnectionTimeout
        If OpenConn() = True Then
            cmd.Transaction = LockTrans
        End If
        Try
            Dim Obj As Object = cmd.ExecuteScalar()
            If Obj Is Nothing OrElse Obj Is DBNull.Value Then
                Return Now
            Else
                Return Obj
            End If
        Finally
            CloseConn()
        End Try

    End Function
    ''' <summary>
    ''' Runs the same query as GetLastNumber and returns the same value.
    ''' </summary>
    Public Function GetLastRecNumber() As Long
        Dim cmd As SqlCommand = New SqlCommand("select max(Number) as Number FROM (SELECT max(Number) as Number FROM AccWarehouse WITH(NOLOCK) UNION select max(Number) as Number FROM AccDocHeader WITH(NOLOCK) WHERE ID>0) t", Connection)
        cmd.CommandTimeout = Connection.ConnectionTimeout
        If OpenConn() = True Then
            cmd.Transaction = LockTrans
        End If
        Try
            Dim Obj As Object = cmd.ExecuteScalar()
            If Obj Is Nothing OrElse Obj Is DBNull.Value Then
                Return 0
            Else
                Return Obj
            End If
        Finally
            CloseConn()
        End Try
    End Function

    ''' <summary>
    ''' Returns the NetPrice of the newest row (highest ID) for this form type and the account's
    ''' four ID levels, or 0 when no row matches.
    ''' </summary>
    Public Function GetLastPrice(ByVal type As AccTypes.WarehouseType, ByVal ac As dsAccounts.AccListRow) As Decimal
        Dim cmd As SqlCommand
        cmd = New SqlCommand("SELECT Top 1 NetPrice FROM dbo.ViwAccWareHouse WITH(NOLOCK) WHERE FormType=" & CInt(type) & " AND OrderTotalID=" & ac.TotalID & " AND OrderControlID=" & ac.ControlID & " AND OrderDetailID1=" & ac.DetailID1 & " AND OrderDetailID2=" & ac.DetailID2 & " ORDER BY ID DESC", Connection)
        cmd.CommandTimeout = Connection.ConnectionTimeout
        If OpenConn() = True Then
            cmd.Transaction = LockTrans
        End If
        Try
            Dim obj As Object = cmd.ExecuteScalar()
            If obj Is Nothing OrElse obj Is DBNull.Value Then
                Return 0
            Else
                Return obj
            End If
        Finally
            CloseConn()
        End Try
    End Function
    ''' <summary>
    ''' Returns the header ID for a document Number of the given type in a warehouse, or -1 when
    ''' none matches; if several rows match, ExecuteScalar returns the first row the server sends.
    ''' </summary>
    Public Function GetIDByNumber(ByVal Number As Integer, ByVal Type As AccTypes.WarehouseType, ByVal WarehouseID As Integer) As Long
        Dim cmd As SqlCommand
        cmd = New SqlCommand("SELECT ID FROM AccWarehouse WITH(NOLOCK) WHERE Number=" & Number & " AND InOROut in (" & CInt(Type) & "," & CInt(Type) + 1000 & ") AND WarehouseID=" & WarehouseID, myConnection)
        cmd.CommandTimeout = Connection.ConnectionTimeout
        If OpenConn() = True Then
            cmd.Transaction = LockTrans
        End If
        Try
            Dim obj As Object = cmd.ExecuteScalar()
            If obj Is Nothing OrElse obj Is DBNull.Value Then
                Return -1
            Else
                Return obj
            End If
        Finally
            CloseConn()
        End Try
    End Function
    ''' <summary>
    ''' Returns the ID of one detail row of the header ParentID, or -1 when it has no details. TOP 1
    ''' has no ORDER BY, so the row chosen is not fixed when there are several.
    ''' </summary>
    Public Function GetDetailID(ByVal ParentID As Long) As Long
        Dim cmd As SqlCommand
        cmd = New SqlCommand("SELECT top 1 ID FROM AccWarehouseDetails WITH(NOLOCK) WHERE WarehouseID=" & ParentID, myConnection)
        cmd.CommandTimeout = Connection.ConnectionTimeout
        If OpenConn() = True Then
            cmd.Transaction = LockTrans
        End If
        Try
            Dim obj As Object = cmd.ExecuteScalar()
            If obj Is Nothing OrElse obj Is DBNull.Value Then
                Return -1
            Else
                Return obj
            End If
        Finally
            CloseConn()
        End Try
    End Function
    ''' <summary>
    ''' Same as GetIDByNumber, but it matches on UserNumber instead of Number.
    ''' </summary>
    Public Function GetIDByUserNumber(ByVal UserNumber As Integer, ByVal Type As AccTypes.WarehouseType, ByVal WarehouseID As Integer) As Long
        Dim cmd As SqlCommand
        cmd = New SqlCommand("SELECT ID FROM AccWarehouse WITH(NOLOCK) WHERE UserNumber=" & UserNumber & " AND InOROut in (" & CInt(Type) & "," & CInt(Type) + 1000 & ") AND WarehouseID=" & WarehouseID, myConnection)
        cmd.CommandTimeout = Connection.ConnectionTimeout
        If OpenConn() = True Then
            cmd.Transaction = LockTrans
        End If
        Try
            Dim obj As Object = cmd.ExecuteScalar()
            If obj Is Nothing OrElse obj Is DBNull.Value Then
                Return -1
            Else
                Return obj
            End If
        Finally
            CloseConn()
        End Try
    End Function
    ''' <summary>
    ''' Produces "Number/WarehouseID" for the header owning the detail row, such as "15/3", or "0"
    ''' when the detail or its header is missing. T-SQL STR right-aligns in a width of 10, so LTRIM
    ''' strips the leading padding.
    ''' </summary>
    Public Function GetNumberWarehouseByDetailID(ByVal ID As Long) As String
        Dim cmd As SqlCommand
        cmd = New SqlCommand("SELECT Ltrim(Str(Number))+N'/'+ltrim(Str(WarehouseID)) FROM AccWarehouse WITH(NOLOCK) WHERE ID = (Select WarehouseID From AccWarehouseDetails WHERE id=" & ID & ")", myConnection)
        cmd.CommandTimeout = Connection.ConnectionTimeout
        If OpenConn() = True Then
            cmd.Transaction = LockTrans
        End If
        Try
            Dim obj As Object = cmd.ExecuteScalar()
            If obj Is Nothing OrElse obj Is DBNull.Value Then
                Return "0"
            Else
                Return obj
            End If
        Finally
            CloseConn()
        End Try
    End Function

    ''' <summary>
    ''' Returns the header label followed by "(Description)" of the detail row and fills Mojavez and
    ''' Mabda from that row. When no header is found it returns "" and leaves both ByRef arguments
    ''' unchanged.
    ''' </summary>
    Public Function GetWarehouseInfoByDetailID(ByVal ID As Long, ByRef Mojavez As String, ByRef Mabda As String) As String
        Dim cmd As SqlCommand
        cmd = New SqlCommand("SELECT Ltrim(Str(Number))+N' انبار '+ltrim(Str(WarehouseID)) FROM AccWarehouse WITH(NOLOCK) WHERE ID = (Select WarehouseID From AccWarehouseDetails WITH(NOLOCK) WHERE id=" & ID & ")", myConnection)
        cmd.CommandTimeout = Connection.ConnectionTimeout
        If OpenConn() = True Then
            cmd.Transaction = LockTrans
        End If
        Try
            Dim obj As Object = cmd.ExecuteScalar()
            If obj Is Nothing OrElse obj Is DBNull.Value Then
                Return ""
            Else
                ' The same command, with the same connection and transaction, is reused to load
                ' the whole detail row into the typed table.
                Using dt As New AccWarehouseDetailsDataTable
                    cmd.CommandText = "Select * From AccWarehouseDetails WITH(NOLOCK) WHERE id=" & ID
                    dt.Load(cmd.ExecuteReader(CommandBehavior.SequentialAccess), LoadOption.OverwriteChanges)
                    If dt.Count > 0 Then
                        ' Typed row properties throw on a DBNull column, so each nullable field is
                        ' set to "" before it is read.
                        If dt(0).IsSFMojavezNull Then dt(0).SFMojavez = ""
                        Mojavez = dt(0).SFMojavez
                        If dt(0).IsSFMabdaNull Then dt(0).SFMabda = ""
                        Mabda = dt(0).SFMabda
                        If dt(0).IsDescriptionNull Then dt(0).Description = ""
                        Return obj & "(" & dt(0).Description & ")"
                    Else
                        ' No detail row this time, so the label is returned without a description
                        ' and the ByRef arguments keep their previous values.
                        Return obj
                    End If
                End Using
            End If
        Finally
            CloseConn()
        End Try
    End Function

    ''' <summary>
    ''' Returns the parent header ID of a detail row as text, with "(Description)" appended when the
    ''' description is not NULL. For example, header 42 with description "x" gives "42(x)". Returns
    ''' "" when the detail row does not exist.
    ''' </summary>
    Public Function GetSFInfoByDetailID(ByVal ID As Long) As String
        Dim cmd As SqlCommand
        cmd = New SqlCommand("Select WarehouseID From AccWarehouseDetails WITH(NOLOCK) WHERE id=" & ID, myConnection)
        cmd.CommandTimeout = Connection.ConnectionTimeout
        If OpenConn() = True Then
            cmd.Transaction = LockTrans
        End If
        Try
            Dim obj As Object = cmd.ExecuteScalar()
            If obj Is Nothing OrElse obj Is DBNull.Value Then
                Return ""
            Else
                cmd.CommandText = "Select Description From AccWarehouseDetails WHERE id=" & ID
                Dim Obj1 As Object = cmd.ExecuteScalar()
                If Obj1 Is Nothing OrElse Obj1 Is DBNull.Value Then
                    Return obj
                Else
                    Return obj & "(" & Obj1 & ")"
                End If
            End If
        Finally
            CloseConn()
        End Try
    End Function

    ''' <summary>
    ''' Builds "Number-(label WarehouseID)" for a header ID and, when a configured name exists,
    ''' replaces the bracketed part with it. IDs of 0 or less return "0" without a query.
    ''' </summary>
    Public Function GetNumberWarehouseByID(ByVal ID As Long) As String
        If ID <= 0 Then Return "0"
        Dim cmd As SqlCommand
        cmd = New SqlCommand("SELECT Ltrim(Str(Number))+N'-(انبار '+ltrim(Str(WarehouseID))+')' FROM AccWarehouse WITH(NOLOCK) WHERE ID=" & ID, myConnection)
        cmd.CommandTimeout = Connection.ConnectionTimeout
        If OpenConn() = True Then
            cmd.Transaction = LockTrans
        End If
        Try
            Dim obj As Object = cmd.ExecuteScalar()
            If obj Is Nothing OrElse obj Is DBNull.Value Then
                Return "0"
            Else
                Dim Str As String = CStr(obj)
                ' Tries warehouse numbers 1 to MaxWarehouseCount. The closing bracket in the
                ' search text keeps warehouse 1 from matching "(label 12)". Only the first match
                ' is replaced, and only when its configured name has more than one non-blank
                ' character. For example, "15-(label 3)" with WareNames(3) = "Main" becomes
                ' "15-Main".
                For i = 1 To AppConfig.Warehouse.MaxWarehouseCount
                    If Str.Contains("(انبار " & CStr(i) & ")") AndAlso AppConfig.Warehouse.WareNames(i).Trim.Length > 1 Then
                        Str = Str.Replace("(انبار " & CStr(i) & ")", AppConfig.Warehouse.WareNames(i).Trim)
                        Exit For
                    End If
                Next
                Return Str
            End If
        Finally
            CloseConn()
        End Try
    End Function
    ''' <summary>
    ''' Formats every warehouse document created from factor ID (FromForm = 1) in the same way as
    ''' GetNumberWarehouseByID and ends each with a carriage return. Returns an empty string when
    ''' there are none.
    ''' </summary>
    Public Function GetNumberWarehouseByFactorID(ByVal ID As Long) As String
        Dim cmd As SqlCommand
        cmd = New SqlCommand("SELECT Ltrim(Str(Number))+N'-(انبار '+ltrim(Str(WarehouseID))+')' FROM AccWarehouse WITH(NOLOCK) WHERE FromForm=1 and Formid=" & ID, myConnection)
        cmd.CommandTimeout = Connection.ConnectionTimeout
        If OpenConn() = True Then
            cmd.Transaction = LockTrans
        End If
        Try
            ' Closing the reader leaves the connection open. CloseConn() runs afterwards in
            ' Finally.
            Dim reader As SqlDataReader = cmd.ExecuteReader()
            Dim Str As String = String.Empty
            Dim Count As Integer = 0
            Do While reader.Read
                ' NULL labels are skipped and are not added to the result.
                If Not reader.IsDBNull(0) Then
                    Dim curStr As String = CStr(reader(0))
                    For i = 1 To AppConfig.Warehouse.MaxWarehouseCount
                        If curStr.Contains("(انبار " & CStr(i) & ")") AndAlso AppConfig.Warehouse.WareNames(i).Trim.Length > 1 Then
                            curStr = curStr.Replace("(انبار " & CStr(i) & ")", AppConfig.Warehouse.WareNames(i).Trim)
                            Exit For
                        End If
                    Next
                    Str &= curStr & ControlChars.Cr
                    Count += 1
                End If
            Loop
            reader.Close()

            Return Str
        Finally
            CloseConn()
        End Try
    End Function

    ''' <summary>
    ''' Returns the InOrOut code stored on the header, including any +1000 variant as stored, or -1
    ''' when the ID is not found.
    ''' </summary>
    Public Function GetTypeByID(ByVal ID As Long) As Integer
        Dim cmd As SqlCommand
        cmd = New SqlCommand("SELECT InOrOut FROM AccWarehouse WITH(NOLOCK) WHERE ID=" & ID, myConnection)
        cmd.CommandTimeout = Connection.ConnectionTimeout
        If OpenConn() = True Then
            cmd.Transaction = LockTrans
        End If
        Try
            Dim obj As Object = cmd.ExecuteScalar()
            If obj Is Nothing OrElse obj Is DBNull.Value Then
                Return -1
            Else
                Return obj
            End If
        Finally
            CloseConn()
        End Try
    End Function
    ''' <summary>
    ''' Same as GetTypeByID, but it reaches the header through the detail row's WarehouseID; -1 when
    ''' either row is missing.
    ''' </summary>
    Public Function GetTypeByDetailID(ByVal ID As Long) As Integer
        Dim cmd As SqlCommand
        cmd = New SqlCommand("SELECT InOrOut FROM AccWarehouse WITH(NOLOCK) WHERE ID in (Select WarehouseID from AccWarehouseDetails WITH(NOLOCK) where id=" & ID & ")", myConnection)
        cmd.CommandTimeout = Connection.ConnectionTimeout
        If OpenConn() = True Then
            cmd.Transaction = LockTrans
        End If
        Try
            Dim obj As Object = cmd.ExecuteScalar()
            If obj Is Nothing OrElse obj Is DBNull.Value Then
                Return -1
            Else
                Return obj
            End If
        Finally
            CloseConn()
        End Try
    End Function
    ''' <summary>
    ''' Returns the warehouse number of a header, or -1 when the ID is not found.
    ''' </summary>
    Public Function GetWarehouseByID(ByVal ID As Long) As Integer
        Dim cmd As SqlCommand
        cmd = New SqlCommand("SELECT WarehouseID FROM AccWarehouse WITH(NOLOCK) WHERE ID=" & ID, myConnection)
        cmd.CommandTimeout = Connection.ConnectionTimeout
        If OpenConn() = True Then
            cmd.Transaction = LockTrans
        End If
        Try
            Dim obj As Object = cmd.ExecuteScalar()
            If obj Is Nothing OrElse obj Is DBNull.Value Then
                Return -1
            Else
                Return obj
            End If
        Finally
            CloseConn()
        End Try
    End Function
    ''' <summary>
    ''' Returns the warehouse number reached through a detail row's parent header, or -1.
    ''' </summary>
    Public Function GetWarehouseByDetailID(ByVal ID As Long) As Integer
        Dim cmd As SqlCommand
        cmd = New SqlCommand("SELECT WarehouseID FROM AccWarehouse WITH(NOLOCK) WHERE ID in (Select WarehouseID from AccWarehouseDetails WITH(NOLOCK) where id=" & ID & ")", myConnection)
        cmd.CommandTimeout = Connection.ConnectionTimeout
        If OpenConn() = True Then
            cmd.Transaction = LockTrans
        End If
        Try
            Dim obj As Object = cmd.ExecuteScalar()
            If obj Is Nothing OrElse obj Is DBNull.Value Then
                Return -1
            Else
                Return obj
            End If
        Finally
            CloseConn()
        End Try
    End Function
    ''' <summary>
    ''' Looks up the Number in AccFactor rather than in AccWarehouse; -1 when the ID is not found.
    ''' </summary>
    Public Function GetFactorNumberByID(ByVal ID As Long) As Integer
        Dim cmd As SqlCommand
        cmd = New SqlCommand("SELECT Number FROM AccFactor WITH(NOLOCK) WHERE ID=" & ID, myConnection)
        cmd.CommandTimeout = Connection.ConnectionTimeout
        If OpenConn() = True Then
            cmd.Transaction = LockTrans
        End If
        Try
            Dim obj As Object = cmd.ExecuteScalar()
            If obj Is Nothing OrElse obj Is DBNull.Value Then
                Return -1
            Else
                Return obj
            End If
        Finally
            CloseConn()
        End Try
    End Function
    ''' <summary>
    ''' Totals TotalPrice over all detail lines of the factor. SUM over no rows returns NULL, which
    ''' maps to 0.
    ''' </summary>
    Public Function GetFactorSumByID(ByVal ID As Long) As Decimal
        Dim cmd As SqlCommand
        cmd = New SqlCommand("SELECT Sum(TotalPrice) FROM AccFactorDetail WITH(NOLOCK) WHERE FactorID=" & ID, myConnection)
        cmd.CommandTimeout = Connection.ConnectionTimeout
        If OpenConn() = True Then
            cmd.Transaction = LockTrans
        End If
        Try
            Dim obj As Object = cmd.ExecuteScalar()
            If obj Is Nothing OrElse obj Is DBNull.Value Then
                Return 0
            Else
                Return obj
            End If
        Finally
            CloseConn()
        End Try
    End Function

    ''' <summary>
    ''' IDs of 0 or less return 0 without a query, while a positive ID that is not found returns -1,
    ''' so callers can tell the two cases apart.
    ''' </summary>
    Public Function GetNumberByID(ByVal ID As Long) As Integer
        If ID <= 0 Then Return 0
        Dim cmd As SqlCommand
        cmd = New SqlCommand("SELECT Number FROM AccWarehouse WITH(NOLOCK) WHERE ID=" & ID, myConnection)
        cmd.CommandTimeout = Connection.ConnectionTimeout
        If OpenConn() = True Then
            cmd.Transaction = LockTrans
        End If
        Try
            Dim obj As Object = cmd.ExecuteScalar()
            If obj Is Nothing OrElse obj Is DBNull.Value Then
                Return -1
            Else
                Return obj
            End If
        Finally
            CloseConn()
        End Try
    End Function
    ''' <summary>
    ''' Same as GetFactorNumberByID, but it reads AccSellFactor.
    ''' </summary>
    Public Function GetSellFactorNumberByID(ByVal ID As Long) As Integer
        Dim cmd As SqlCommand
        cmd = New SqlCommand("SELECT Number FROM AccSellFactor WITH(NOLOCK) WHERE ID=" & ID, myConnection)
        cmd.CommandTimeout = Connection.ConnectionTimeout
        If OpenConn() = True Then
            cmd.Transaction = LockTrans
        End If
        Try
            Dim obj As Object = cmd.ExecuteScalar()
            If obj Is Nothing OrElse obj Is DBNull.Value Then
                Return -1
            Else
                Return obj
            End If
        Finally
            CloseConn()
        End Try
    End Function

    ''' <summary>
    ''' Returns the parent header ID of a detail row, or -1 when the detail does not exist.
    ''' </summary>
    Public Function GetIDByDetailID(ByVal DetailID As Long) As Long
        Dim cmd As SqlCommand
        cmd = New SqlCommand("SELECT WarehouseID FROM AccWarehouseDetails WITH(NOLOCK) WHERE ID=" & DetailID, myConnection)
        cmd.CommandTimeout = Connection.ConnectionTimeout
        If OpenConn() = True Then
            cmd.Transaction = LockTrans
        End If
        Try
            Dim obj As Object = cmd.ExecuteScalar()
            If obj Is Nothing OrElse obj Is DBNull.Value Then
                Return -1
            Else
                Return obj
            End If
        Finally
            CloseConn()
        End Try
    End Function
    ''' <summary>
    ''' The maximum is converted implicitly to Integer, so a column whose maximum is outside the
    ''' Integer range fails with an overflow on return.
    ''' </summary>
    Private Function GetMax(ByVal Field As String) As Integer
        Dim cmd As SqlCommand
        ' Field becomes part of the SQL text as a column name. Returns 0 on an empty table.
        cmd = New SqlCommand("SELECT Max(" & Field & ") FROM AccWarehouse WITH(NOLOCK)", Connection)
        cmd.CommandTimeout = Connection.ConnectionTimeout
        If OpenConn() = True Then
            cmd.Transaction = LockTrans
        End If
        Try
            Dim obj As Object = cmd.ExecuteScalar()
            If obj Is Nothing OrElse obj Is DBNull.Value Then
                Return 0
            Else
                Return obj
            End If
        Finally
            CloseConn()
        End Try
    End Function

    ''' <summary>
    ''' Returns the ID of the nearest lower-numbered document of the same type and warehouse. With
    ''' Numbers 3, 7 and 10 and Number = 7, the DESC order puts 3 first and ExecuteScalar returns
    ''' its ID. Returns -1 when there is no lower number.
    ''' </summary>
    Public Function GetPrevNumberID(ByVal Number As Integer, ByVal Type As AccTypes.WarehouseType, ByVal WarehouseID As Long) As Long
        Dim cmd As SqlCommand
        cmd = New SqlCommand("SELECT ID FROM AccWarehouse WITH(NOLOCK) WHERE InOROut in (" & CInt(Type) & "," & CInt(Type) + 1000 & ") AND WarehouseID=" & WarehouseID & " AND Number <" & Number & " ORDER BY Number DESC", Connection)
        cmd.CommandTimeout = Connection.ConnectionTimeout
        If OpenConn() = True Then
            cmd.Transaction = LockTrans
        End If
        Try
            Dim obj As Object = cmd.ExecuteScalar()
            If obj Is Nothing OrElse obj Is DBNull.Value Then
                Return -1
            Else
                Return obj
            End If
        Finally
            CloseConn()
        End Try

    End Function

    ''' <summary>
    ''' Mirror of GetPrevNumberID: the nearest higher number comes first under ASC, so Number = 7
    ''' gives the ID of 10, and -1 past the last document.
    ''' </summary>
    Public Function GetNextNumberID(ByVal Number As Integer, ByVal Type As AccTypes.WarehouseType, ByVal WarehouseID As Long) As Long
        Dim cmd As SqlCommand
        cmd = New SqlCommand("SELECT ID FROM AccWarehouse WITH(NOLOCK) WHERE InOROut in (" & CInt(Type) & "," & CInt(Type) + 1000 & ") AND WarehouseID=" & WarehouseID & " AND Number >" & Number & " ORDER BY Number ASC", Connection)
        cmd.CommandTimeout = Connection.ConnectionTimeout
        If OpenConn() = True Then
            cmd.Transaction = LockTrans
        End If
        Try
            Dim obj As Object = cmd.ExecuteScalar()
            If obj Is Nothing OrElse obj Is DBNull.Value Then
                Return -1
            Else
                Return obj
            End If
        Finally
            CloseConn()
        End Try
    End Function
    ''' <summary>
    ''' Reports whether another transaction holds a lock on the header row. READPAST skips locked
    ''' rows, so a row that is invisible there but found under NOLOCK is locked, giving True. A
    ''' missing row or an unlocked row gives False.
    ''' </summary>
    Public Function IsLocked(ByVal ID As Long) As Boolean
        Dim cmd As SqlCommand
        cmd = New SqlCommand("", Connection)
        cmd.CommandTimeout = Connection.ConnectionTimeout
        If OpenConn() = True Then
            cmd.Transaction = LockTrans
        End If
        Try
            cmd.CommandText = "SELECT ID FROM AccWarehouse WITH(READPAST) WHERE ID=" & ID
            Dim obj As Object = cmd.ExecuteScalar()
            If obj Is Nothing OrElse obj Is DBNull.Value Then
                cmd.CommandText = "SELECT ID FROM AccWarehouse WITH(NOLOCK) WHERE ID=" & ID
                obj = cmd.ExecuteScalar()
                ' The row exists only when read without honouring locks, so it must be locked by
                ' someone else.
                If Not (obj Is Nothing OrElse obj Is DBNull.Value) Then Return True
            End If
            Return False
        Finally
            CloseConn()
        End Try
    End Function
    ''' <summary>
    ''' Same READPAST and NOLOCK comparison as IsLocked, applied to a WareCount row; a missing row
    ''' gives False.
    ''' </summary>
    Public Function IsWareCountLocked(ByVal ID As Long) As Boolean
        Dim cmd As SqlCommand
        cmd = New SqlCommand("", Connection)
        cmd.CommandTimeout = Connection.ConnectionTimeout
        If OpenConn() = True Then
            cmd.Transaction = LockTrans
        End If
        Try
            cmd.CommandText = "SELECT ID FROM WareCount WITH(READPAST) WHERE ID=" & ID
            Dim obj As Object = cmd.ExecuteScalar()
            If obj Is Nothing OrElse obj Is DBNull.Value Then
                cmd.CommandText = "SELECT ID FROM WareCount WITH(NOLOCK) WHERE ID=" & ID
                obj = cmd.ExecuteScalar()
                If Not (obj Is Nothing OrElse obj Is DBNull.Value) Then Return True
            End If
            Return False
        Finally
            CloseConn()
        End Try
    End Function

#End Region

End Class
