' Reads warehouse and document data for a `Warehouse` object and runs SQL against its connection
' and transaction. Ware-info lookups filter the shared `AccWarehouseInfo` view for an account and
' return prices and unit details through ByRef arguments. Instance methods build a `SqlCommand` on
' `myConnection`, enlist it in `LockTrans` when `OpenConn` returns True, and call `CloseConn` in
' `Finally`, so each query joins the object's locking transaction. `FillByDocID` can restart that
' transaction before loading a document, and `IsDelivered` instead opens and closes a
' caller-supplied or main connection itself.
Imports System.Data.SqlClient
Imports System.Data.SqlClient.SqlParameterCollection
Imports System.Data.SqlClient.SqlParameter
Imports AccWin.AccTools.Common.db
Imports AccWin.AccTools
Imports AccWin.AccTools.Common
Imports System.Math
Imports AccWinData
Imports FenletorLib

Partial Public Class Warehouse : Implements IDisposable

    ''' <summary>
    ''' Bit flags: `HamlDoc` (7) is `HamlDocOwn`, `HamlDocSub` and `HamlDocAdd` combined (1+2+4),
    ''' and `Note` (8) sits outside that mask. `HamlDocOld` and `Normal` are both 0, so neither can
    ''' be detected with a bitwise And test.
    ''' </summary>
    <FlagsAttribute()>
    Enum WareFlag As Long
        HamlDocOld = 0
        HamlDocOwn = 1
        HamlDocSub = 2
        HamlDocAdd = 4
        HamlDoc = 7
        Note = 8
        Normal = 0
    End Enum

    ''' <summary>
    ''' Only ware accounts (`Type` = 4) are looked up; any other type, or Nothing, returns 0 and
    ''' leaves every ByRef argument unchanged. `WareAddress` is accepted but never assigned here.
    ''' </summary>
    Public Shared Function GetWareInfoSellPrice(ByVal Acc As dsAccounts.AccListRow, Optional ByRef Code As String = "", Optional ByRef Unit1 As Long = 0, Optional ByRef Unit2 As Long = 0, Optional ByRef Pakaging As Long = 0, Optional ByRef WareAddress As String = "", Optional ByRef Avarez As Decimal = 0) As Decimal
        If Acc Is Nothing Then Return 0
        If Acc.Type <> 4 Then Return 0
        ' This is the table's shared `DefaultView`, so the `RowFilter` set below stays on it after
        ' the function returns and is seen by any other user of that view.
        Dim InfoView As DataView = SharedData.dsoAccounts.AccWarehouseInfo.DefaultView
        ' In unique mode, info rows are keyed by the deepest non-zero account level. For example,
        ' `TotalID` 5, `ControlID` 12 and both detail IDs 0 give the filter `Type=1 AND AccID=12`.
        If SharedData.AppConfig.[Global].UseUniqueWarehouseInfo Then
            Dim AccType As Integer
            Dim AccID As Long
            If Acc.DetailID2 > 0 Then
                AccType = 3
                AccID = Acc.DetailID2
            ElseIf Acc.DetailID1 > 0 Then
                AccType = 2
                AccID = Acc.DetailID1
            ElseIf Acc.ControlID > 0 Then
                AccType = 1
                AccID = Acc.ControlID
            Else
                AccType = 0
                AccID = Acc.TotalID
            End If
            InfoView.RowFilter = " (Type=" & AccType & ") AND (AccID=" & AccID & ")"
        Else
            ' In the other mode, the lookup tries an exact four-level match first. It then repeats
            ' the search with `DetailID2`, then `DetailID1`, then `ControlID` required to be null,
            ' so a ware with no row of its own inherits its parent's info.
            InfoView.RowFilter = " (Type=255 OR Type=-1) AND TotalID=" & Acc.TotalID & " AND ControlID=" & Acc.ControlID & " AND DetailID1=" & Acc.DetailID1 & " AND DetailID2=" & Acc.DetailID2
            If InfoView.Count = 0 Then
                InfoView.RowFilter = " (Type=255 OR Type=-1) AND TotalID=" & Acc.TotalID & " AND ControlID=" & Acc.ControlID & " AND DetailID1=" & Acc.DetailID1 & " AND DetailID2 is null"
                If InfoView.Count = 0 Then
                    InfoView.RowFilter = " (Type=255 OR Type=-1) AND TotalID=" & Acc.TotalID & " AND ControlID=" & Acc.ControlID & " AND DetailID1 is null AND DetailID2 is null"
                    If InfoView.Count = 0 Then
                        InfoView.RowFilter = " (Type=255 OR Type=-1) AND TotalID=" & Acc.TotalID & " AND ControlID is null AND DetailID1 is null AND DetailID2 is null"
                    End If
                End If
            End If
        End If
        If InfoView.Count = 0 Then Return 0
        ' When several rows match, the last one in view order is used.
        Dim Info As dsAccounts.AccWarehouseInfoRow = CType(InfoView(InfoView.Count - 1).Row, dsAccounts.AccWarehouseInfoRow)
        ' ByRef outputs are written only for non-null columns; otherwise the caller's values, or
        ' the optional defaults, survive.
        Code = Info.Code.Trim
        If Not Info.IsUnitNull Then Unit1 = Info.Unit
        If Not Info.IsUnitSecondaryNull Then Unit2 = Info.UnitSecondary
        If Not Info.IsPakagingNull Then Pakaging = Info.Pakaging
        If Not Info.IsAvarezNull Then Avarez = Info.Avarez
        ' The sell price wins when it is positive. Otherwise a positive base price is returned,
        ' and 0 means neither is set. For example, `PriceSell` 0 and `Price` 1500 return 1500.
        If Not Info.IsPriceSellNull AndAlso Info.PriceSell > 0 Then Return Info.PriceSell
        If Not Info.IsPriceNull AndAlso Info.Price > 0 Then Return Info.Price
        Return 0
    End Function

    ''' <summary>
    ''' Uses the same account-to-info lookup as `GetWareInfoSellPrice`, but returns the base price
    ''' and never writes `Avarez`.
    ''' </summary>
    Public Shared Function GetWareInfoWarePrice(ByVal Acc As dsAccounts.AccListRow, Optional ByRef Code As String = "", Optional ByRef Unit1 As Long = 0, Optional ByRef Unit2 As Long = 0, Optional ByRef Pakaging As Long = 0, Optional ByRef WareAddress As String = "", Optional ByRef Avarez As Decimal = 0) As Decimal
        If Acc Is Nothing Then Return 0
        If Acc.Type <> 4 Then Return 0
        Dim InfoView As DataView = SharedData.dsoAccounts.AccWarehouseInfo.DefaultView
        If SharedData.AppConfig.[Global].UseUniqueWarehouseInfo Then
            Dim AccType As Integer
            Dim AccID As Long
            If Acc.DetailID2 > 0 Then
                AccType = 3
                AccID = Acc.DetailID2
            ElseIf Acc.DetailID1 > 0 Then
                AccType = 2
                AccID = Acc.DetailID1
            ElseIf Acc.ControlID > 0 Then
                AccType = 1
                AccID = Acc.ControlID
            Else
                AccType = 0
                AccID = Acc.TotalID
            End If
            InfoView.RowFilter = " (Type=" & AccType & ") AND (AccID=" & AccID & ")"
        Else
            InfoView.RowFilter = " (Type=255 OR Type=-1) AND TotalID=" & Acc.TotalID & " AND ControlID=" & Acc.ControlID & " AND DetailID1=" & Acc.DetailID1 & " AND DetailID2=" & Acc.DetailID2
            If InfoView.Count = 0 Then
                InfoView.RowFilter = " (Type=255 OR Type=-1) AND TotalID=" & Acc.TotalID & " AND ControlID=" & Acc.ControlID & " AND DetailID1=" & Acc.DetailID1 & " AND DetailID2 is null"
                If InfoView.Count = 0 Then
                    InfoView.RowFilter = " (Type=255 OR Type=-1) AND TotalID=" & Acc.TotalID & " AND ControlID=" & Acc.ControlID & " AND DetailID1 is null AND DetailID2 is null"
                    If InfoView.Count = 0 Then
                        InfoView.RowFilter = " (Type=255 OR Type=-1) AND TotalID=" & Acc.TotalID & " AND ControlID is null AND DetailID1 is null AND DetailID2 is null"
                    End If
                End If
            End If
        End If
        If InfoView.Count = 0 Then Return 0
        Dim Info As dsAccounts.AccWarehouseInfoRow = CType(InfoView(InfoView.Count - 1).Row, dsAccounts.AccWarehouseInfoRow)
        Code = Info.Code.Trim
        If Not Info.IsUnitNull Then Unit1 = Info.Unit
        If Not Info.IsUnitSecondaryNull Then Unit2 = Info.UnitSecondary
        If Not Info.IsPakagingNull Then Pakaging = Info.Pakaging
        ' Unlike the sell-price variant, any non-null `Price` is returned, including zero or
        ' negative values.
        If Not Info.IsPriceNull Then Return Info.Price
        Return 0
    End Function

    ''' <summary>
    ''' Returns "0" when nothing matches. Otherwise it returns the issuing document's number
    ''' followed by a bracketed warehouse label.
    ''' </summary>
    Public Function GetWarehouseNoByDeliveryID(ByVal DeliveryID As Long) As String
        ' The query keeps only documents with `InOROut`=1 whose detail row has a delivery record
        ' with `Flags`=0 for this ID. Its output looks like "25-(انبار 3)" for number 25 in
        ' warehouse 3.
        Dim com As New SqlCommand("Select LTrim(Str(Number)) + N'-(انبار '+ltrim(Str(WarehouseID))+')' from AccWarehouse where InOROut=1 and id in (select WarehouseID from AccWarehouseDetails where id in (select WareDetailsID  from AccWarehouseDelivery where Flags=0 and WareDetailsID=" & DeliveryID & "))", myConnection)
        com.CommandTimeout = Me.Connection.ConnectionTimeout
        If OpenConn() Then com.Transaction = LockTrans
        Try
            Dim res As Object = com.ExecuteScalar
            If res Is Nothing OrElse res Is DBNull.Value Then Return "0"
            Dim WareNo As String = CStr(res)
            ' The bracketed label is replaced by the configured name of that warehouse, but only
            ' if the name is longer than one character. The closing bracket in the search text
            ' keeps warehouse 1 from matching inside warehouse 12.
            For i As Integer = 1 To SharedData.AppConfig.Warehouse.MaxWarehouseCount
                If WareNo.Contains("(انبار " & i & ")") AndAlso SharedData.AppConfig.Warehouse.WareNames(i).Trim.Length > 1 Then
                    WareNo = WareNo.Replace("(انبار " & i & ")", SharedData.AppConfig.Warehouse.WareNames(i).Trim)
                    Exit For
                End If
            Next
            Return WareNo
        Finally
            CloseConn()
        End Try
    End Function

    ''' <summary>
    ''' Falls back to `SharedData.MainConnection` when no connection is passed. It opens the
    ''' connection only if it is closed and closes it only in that case, so a caller's open
    ''' connection stays open.
    ''' </summary>
    Public Shared Function IsDelivered(ByVal WareID As Long, Optional ByVal Conn As SqlConnection = Nothing) As Boolean
        If Conn Is Nothing Then Conn = SharedData.MainConnection
        Dim SQL As String = "SELECT Count(*) FROM AccWarehouseDetails WHERE WarehouseID = " & WareID & " AND ID IN (SELECT WareDetailsID FROM AccWarehouseDelivery WHERE FLAGS=0)"
        Dim com As New SqlCommand(SQL, Conn)
        com.CommandTimeout = Conn.ConnectionTimeout
        Dim Opened As Boolean = False
        If Conn.State = ConnectionState.Closed Then
            Conn.Open()
            Opened = True
        End If
        Try
            com.CommandType = CommandType.Text
            Dim res As Object = com.ExecuteScalar
            ' A ware document counts as delivered when at least one of its detail rows has a
            ' delivery row with `FLAGS`=0.
            If res Is Nothing OrElse res Is DBNull.Value OrElse CInt(res) <= 0 Then Return False
            Return True
        Catch ex As Exception
            Common.ReportErrors(ex, "", True)
            azExceptionShow.Show(ex, "خطا", "وضعیت پیش بینی نشده." & vbCr & vbCr & "این خطا مشکلی در روند کاری شما اینجاد نمی‌کند.")
            Return False
        Finally
            If Opened Then Conn.Close()
        End Try
    End Function

    ''' <summary>
    ''' Runs a server-side repair over one person's ware documents and returns a single message: the
    ''' error text, the no-error text, or an unexpected-state text when nothing comes back.
    ''' </summary>
    Public Function ExecuteScriptMivenia1(ByVal Person As dsAccounts.AccListRow, ByVal ProductName As String) As String
        ' A null person or a product name shorter than three characters after trimming returns an
        ' error string without touching the database.
        If Person Is Nothing OrElse ProductName.Trim.Length < 3 Then Return "خطا در مقادیر"
        ' For each `FormType`=0 row of the person with `number`>0, in date order, the cursor finds
        ' `FormType`=1 rows on the same date. Their description must start with the order title in
        ' the quoted pattern, and they are summed per `Number`. Only groups whose summed request
        ' is within 1 of the row's request are kept. A row with other than exactly one matching
        ' group is added to the error list as "count:number". When the matched total differs from
        ' the row's total by more than 1, the detail row gets that total and a rounded unit price.
        ' With no match, `@TotalPriceOut` stays NULL, so the comparison is not true and nothing is
        ' updated.
        Dim SQLScript As String = "Declare @ID as bigint" + vbNewLine + _
          "Declare @WarehouseID as bigint" + vbNewLine + _
          "Declare @Number As int" + vbNewLine + _
          "Declare @Date as datetime" + vbNewLine + _
          "Declare @OrderTitle As NVarChar(1000)" + vbNewLine + _
          "Declare @Request as Decimal " + vbNewLine + _
          "Declare @NetPrice As Decimal " + vbNewLine + _
          "Declare @TotalPrice as decimal" + vbNewLine + _
          vbNewLine + _
          "Declare @NumberOut as int" + vbNewLine + _
          "Declare @RequestOut As Decimal " + vbNewLine + _
          "Declare @NetPriceOut as decimal " + vbNewLine + _
          "Declare @TotalPriceOut As Decimal" + vbNewLine + _
          "Declare @NErr as int" + vbNewLine + _
          "Declare @ErrNums As nvarchar(max)" + vbNewLine + _
          "Set @NErr=0" + vbNewLine + _
          "Set @ErrNums=''" + vbNewLine + _
          "Declare myCursor CURSOR FOR " + vbNewLine + _
          "Select ID, WarehouseID, Number, Date, OrderTitle, Request,NetPrice,TotalPrice from ViwAccWareHouse " + vbNewLine + _
          "where number>0 And FormType=0 " + _
          "And PersonTotalID = " & Person.TotalID & _
          " AND PersonControlID =" & Person.ControlID & _
          " AND PersonDetailID1 = " & Person.DetailID1 & _
          " AND PersonDetailID2 = " & Person.DetailID2 & _
          " order by Date" + vbNewLine + _
          vbNewLine + _
          "OPEN myCursor" + vbNewLine + _
          "FETCH Next FROM myCursor INTO @ID, @WarehouseID, @Number, @Date, @OrderTitle, @Request, @NetPrice, @TotalPrice" + vbNewLine + _
          "While @@FETCH_STATUS = 0" + vbNewLine + _
          "BEGIN" + vbNewLine + _
          "Select @NumberOut=NULL, @RequestOut=NULL, @TotalPriceOut=NULL, @NetPriceOut=NULL" + vbNewLine + _
          "Select @NumberOut=Number, @RequestOut=Request, @TotalPriceOut=TotalPrice, @NetPriceOut=TotalPrice/Request from (" + vbNewLine + _
          "Select Number, Sum(Request) As Request, Sum(TotalPrice) As TotalPrice, min(Description) As Description" + vbNewLine + _
          "from ViwAccWareHouse where FormType=1 And PersonTotalID = " & Person.TotalID & _
          " AND PersonControlID =" & Person.ControlID & _
          " AND PersonDetailID1 = " & Person.DetailID1 & _
          " AND PersonDetailID2 = " & Person.DetailID2 & _
          " And Date=@Date And Description Like N'كالاي «' + RTrim(@OrderTitle)" + " + '» به مقدار%'" + vbNewLine + _
          "group by Number" + vbNewLine + _
          ") t where abs(Request-@Request)<1 --And Abs(TotalPrice-@TotalPrice) < (@TotalPrice/5)" + vbNewLine + _
          "If @@ROWCOUNT > 1 Or @@ROWCOUNT <=0 " + vbNewLine + _
          "begin                                           " + vbNewLine + _
          "SET @ErrNums=@ErrNums+CHAR(13)+LTRIM(Str(@@ROWCOUNT))+':'+LTRIM(Str(@Number))" + vbNewLine + _
          "Set @NErr=@NErr+1" + vbNewLine + _
          "--print Str(@@ROWCOUNT)" + vbNewLine + _
          "--print '********* ROWCOUNT Error!! *********" + vbTab + "@@ROWCOUNT=' + Str(@@ROWCOUNT)+'" + vbTab + "@ID='+Str(@ID) +'" + vbTab + "@Number='+ Str(@Number) + '" + vbTab + "@Date='+CONVERT(varchar, @Date, 101)+'" + vbTab + "OrderTitle='+@OrderTitle+ 'Reques='+Str(@Request)+'" + vbTab + "TotalPrice'+Str(@TotalPrice)" + vbNewLine + _
          "End" + vbNewLine + _
          vbNewLine + _
          "If @Number = 3100" + vbNewLine + _
          "begin" + vbNewLine + _
          "--print 'كالاي «' + LTRIM(RTrim(@OrderTitle)) + '» به مقدار%'" + vbNewLine + _
          "Select Number, Sum(Request) As Request, Sum(TotalPrice) As TotalPrice, min(Description) As Description" + vbNewLine + _
          "from ViwAccWareHouse where FormType=1 And  PersonTotalID = " & Person.TotalID & _
          " AND PersonControlID =" & Person.ControlID & _
          " AND PersonDetailID1 = " & Person.DetailID1 & _
          " AND PersonDetailID2 = " & Person.DetailID2 & _
          " And Date=@Date And Description Like N'كالاي «' + LTRIM(RTrim(@OrderTitle))" + " + '» به مقدار%'" + vbNewLine + _
          "group by Number" + vbNewLine + _
          "Select Number,Date, Sum(Request) As Request, Sum(TotalPrice) As TotalPrice, min(Description) As Description" + vbNewLine + _
          "from ViwAccWareHouse where FormType=1 And  PersonTotalID = " & Person.TotalID & _
          " AND PersonControlID =" & Person.ControlID & _
          " AND PersonDetailID1 = " & Person.DetailID1 & _
          " AND PersonDetailID2 = " & Person.DetailID2 & _
          "  And Description Like N'كالاي «' + @ProductName + N'» به مقدار%'" + vbNewLine + _
          "group by Number,Date" + vbNewLine + _
          "End" + vbNewLine + _
          vbNewLine + _
          "--print 'Comparing ...'+Str(@Number) +' =? '+LTRIM(Str(@NumberOut)) " + vbNewLine + _
          "If abs(@TotalPrice - @TotalPriceOut) > 1" + vbNewLine + _
          "BEGIN" + vbNewLine + _
          "--print @Date" + vbNewLine + _
          "--print 'Comparing ...'+Str(@Number) +' =? '+LTRIM(Str(@NumberOut)) " + vbNewLine + _
          "--print 'Err: Isn''t Equal!'" + vbNewLine + _
          vbTab + vbTab + "--print 'TotalPrice:'+ Str(@TotalPrice) + ' - ' + Str(@TotalPriceOut) +' = ' +Str(@TotalPrice-@TotalPriceOut)" + vbNewLine + _
          vbNewLine + _
          "If abs(@TotalPrice - @TotalPriceOut) > 1" + vbNewLine + _
          vbTab + vbTab + "BEGIN" + vbNewLine + _
          "--print 'Updating.....'" + vbNewLine + _
          "update AccWarehouseDetails Set TotalPrice=@TotalPriceOut , NetPrice=ROUND(@NetPriceOut,0) where id=@ID " + vbNewLine + _
          "End" + vbNewLine + _
          vbNewLine + _
          "End" + vbNewLine + _
          "FETCH NEXT FROM myCursor INTO @ID, @WarehouseID, @Number, @Date, @OrderTitle, @Request, @NetPrice, @TotalPrice" + vbNewLine + _
          "End" + vbNewLine + _
          vbNewLine + _
          "If @NErr > 0 " + vbNewLine + _
          "BEGIN" + vbNewLine + _
          "Declare @msg as nvarchar(1000)" + vbNewLine + _
          "Set @msg = Str(@NErr)+ ' خطا: حواله‌های ' + @ErrNums + CHAR(13) + ' دارای مشکل تشخیص داده شدند.'" + vbNewLine + _
          "select @msg" + vbNewLine + _
          "End" + vbNewLine + _
          "Else" + vbNewLine + _
          "select 'بدون خطا'" + vbNewLine + _
          vbNewLine + _
          "CLOSE myCursor" + vbNewLine + _
          "DEALLOCATE myCursor"
        Dim com As New SqlCommand(SQLScript, myConnection)
        com.CommandTimeout = Me.Connection.ConnectionTimeout
        ' `@ProductName` is used only by the extra diagnostic selects inside the script; the
        ' person IDs are written into the SQL text.
        com.Parameters.AddWithValue("@ProductName", ProductName)
        Dim res As Object
        If OpenConn() Then com.Transaction = LockTrans
        Try
            res = Nothing
            ' The script can return several result sets, including diagnostic selects for one
            ' document number. The loop keeps the first value of the last non-empty set, which is
            ' the final message select.
            Using rdr As SqlDataReader = com.ExecuteReader
                Do
                    If rdr.Read Then res = rdr(0)
                Loop While rdr.NextResult
            End Using
            If res Is Nothing OrElse res Is DBNull.Value Then Return "وضعیت پیش بینی نشده"
            Return res.ToString
        Finally
            CloseConn()
        End Try
    End Function

    ''' <summary>
    ''' Returns True whenever `ExecuteNonQuery` completes, because its integer result is never
    ''' Nothing or `DBNull`. A failing script surfaces as an exception, not as False.
    ''' </summary>
    Public Function ExecuteScript(ByVal SQLScript As String) As Boolean
        Dim com As New SqlCommand(SQLScript, myConnection)
        com.CommandTimeout = Me.Connection.ConnectionTimeout
        Dim res As Object
        If OpenConn() Then com.Transaction = LockTrans
        Try
            res = com.ExecuteNonQuery
            If res Is Nothing OrElse res Is DBNull.Value Then Return False
            Return True
        Finally
            CloseConn()
        End Try
    End Function

    ''' <summary>
    ''' Returns the affected-row count from `ExecuteNonQuery`. For SQL Server this is -1 when the
    ''' statements report no row counts.
    ''' </summary>
    Public Function ExecuteScriptN(ByVal SQLScript As String) As Long
        Dim com As New SqlCommand(SQLScript, myConnection)
        com.CommandTimeout = Me.Connection.ConnectionTimeout
        Dim res As Object
        If OpenConn() Then com.Transaction = LockTrans
        Try
            res = com.ExecuteNonQuery
            If res Is Nothing OrElse res Is DBNull.Value Then Return 0
            Return CLng(res)
        Finally
            CloseConn()
        End Try
    End Function

    ''' <summary>
    ''' Loads one document's header and items into `ds`. With `Lock` set, and when the object owns
    ''' its transaction, it first discards any current transaction and starts a fresh ReadCommitted
    ''' one on a reopened connection.
    ''' </summary>
    Public Sub FillByDocID(ByVal DocID As Long, ByVal ds As dsDoc, ByVal Lock As Boolean, Optional ByVal CloseConnection As Boolean = False)
        Dim com As New SqlCommand("", Me.Connection)
        com.CommandTimeout = com.Connection.ConnectionTimeout
        If TransIsMyOwn AndAlso Lock Then
            If LockTrans IsNot Nothing Then
                ' The previous transaction is rolled back, so any uncommitted work on it is lost
                ' before the new one begins.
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
            ' The warehouse tables are cleared only when the object owns the transaction, so data
            ' loaded under a caller's transaction is kept.
            If TransIsMyOwn Then
                ds.AccWarehouse.Clear()
                ds.AccWarehouseDetails.Clear()
                ds.ViwAccWarehouseDetails.Clear()
            End If
            If DocID > 0 Then
                Dim SQL As String
                ' The reads use NOLOCK, and `OverwriteChanges` replaces any cached rows with the
                ' same keys.
                SQL = "SELECT * FROM AccDocHeader WITH(NOLOCK) WHERE ID = " & DocID
                com.CommandText = SQL
                ds.AccDocHeader.Load(com.ExecuteReader, LoadOption.OverwriteChanges)
                SQL = "SELECT * FROM AccDocItem WITH(NOLOCK) WHERE HeaderID = " & DocID
                com.CommandText = SQL
                ds.AccDocItem.Load(com.ExecuteReader, LoadOption.OverwriteChanges)
                ' The shared adapter is pointed at this connection and transaction for the update
                ' below. The `Finally` block restores its default connection even if the update
                ' throws.
                SetDataAdapterTransaction(SharedData.daWarehouse, LockTrans)
                SharedData.SetConnection(SharedData.daWarehouse, Me.myConnection)
                If TransIsMyOwn AndAlso ds.AccWarehouse.DefaultView.Count > 0 Then
                    Try
                        ' A trailing space is toggled on the description so the row is always
                        ' modified and `Update` writes it inside `LockTrans`.
                        If ds.AccWarehouse(0).Description.EndsWith(" ") Then
                            ds.AccWarehouse(0).Description = ds.AccWarehouse(0).Description.Trim
                        Else
                            ds.AccWarehouse(0).Description &= " "
                        End If
                        SharedData.daWarehouse.Update(ds.AccWarehouse)
                    Finally
                        SharedData.SetConnection(SharedData.daWarehouse)
                    End Try
                End If
            End If
            ' `FillZeroIDs` runs even when `DocID` is 0 or less, so a new, empty document still
            ' gets its placeholder rows.
            SharedData.FillZeroIDs(ds, com)
            ds.EnforceConstraints = False
        Finally
            ' Unlike the other methods, this does not call `CloseConn`; the connection is closed
            ' only when the caller asks for it.
            If CloseConnection Then Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Prepares `ds` for a new document, running `FillZeroIDs` inside the object's transaction when
    ''' one is open.
    ''' </summary>
    Public Sub FillEmpty(ByVal ds As dsDoc)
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
    ''' Writes a security-log entry on every call, then returns the ID of the document with that
    ''' number, or -1 when there is none.
    ''' </summary>
    Public Function GetDocIDByNumber(ByVal Number As Long) As Long
        SecLog.SaveLog("Document GetDocIDByNumber Number=" & Number, SecLog.JournalSectioID.None, SecLog.JournalType.None)
        Dim com As New SqlCommand("SELECT ID FROM AccDocHeader WITH(NOLOCK) WHERE Number=" & Number, myConnection)
        com.CommandTimeout = com.Connection.ConnectionTimeout
        Dim res As Object
        If OpenConn() Then com.Transaction = LockTrans
        Try
            res = com.ExecuteScalar
            If res Is Nothing OrElse res Is DBNull.Value Then Return -1
            Return CLng(res)
        Finally
            CloseConn()
        End Try
    End Function

End Class
