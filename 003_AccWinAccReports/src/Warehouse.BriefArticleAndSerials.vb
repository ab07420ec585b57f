' Builds accounting document lines from a warehouse form, and wraps the SQL Server calls used
' around warehouse forms: renumbering, full deletion, loading by number range, finding requests
' not yet delivered, marking them delivered, and looking up items by serial number.
' GenerateBriefArticle works only on in-memory typed dataset rows. The query methods reach the
' database either through the instance Connection with OpenConn, LockTrans and CloseConn, or
' through the shared SharedData.MainConnection. The unverified-request queries and SetAsDelivered
' share one rule: a detail is pending while Request>0 and VRequest is NULL or differs from
' Request. The FillWarehouseList overloads build warehouse pick lists from the AppConfig.Warehouse
' name and code arrays, indexed 1 to MaxWarehouseCount.
Option Strict On
Option Explicit On
Option Infer Off

Imports FenletorLib
Imports FenletorLib.Language
Imports FenletorLib.azExceptionShow
Imports FenletorLib.AzMsgBox
Imports AccWin.AccTools.Common
Imports AccWin.AccTools
Imports AccWinData
Imports System.Data.SqlClient

Partial Public Class Warehouse
    Implements IDisposable

    ''' <summary>
    ''' Produces a balanced set of doc items for one warehouse form: one line per detail row, plus
    ''' one summary line carrying AmountTotal against the person or a fixed account. For ResidKala,
    ''' BargashtAzForoshKala, ForoshKala, BargashtAzKharid and ResidTolidKala the details are
    ''' debited and the summary credit comes last. For every other type the summary debit comes
    ''' first and the details are credited. ShowOrder is passed ByVal, so its increments here do not
    ''' reach the caller.
    ''' </summary>
    Public Function GenerateBriefArticle(ByVal Row As dsDoc.AccWarehouseRow, ByVal Type As AccTools.AccTypes.WarehouseType, ShowOrder As Integer) As dsDoc.AccDocItemDataTable
        Dim tblDocs As New dsDoc.AccDocItemDataTable
        Dim WareDesc As String
        Dim DetailDesc As String
        Dim DocItemRow As dsDoc.AccDocItemRow
        Dim AmountTotal As Decimal = 0
        ' AmountTotal starts at zero and is handed to GenerateDocDescription along with the header
        ' row. The value it holds afterwards is what the summary line books, so this call must run
        ' before any summary line is filled.
        WareDesc = GenerateDocDescription(Row, AmountTotal, Type)
        DocItemRow = tblDocs.NewAccDocItemRow

        ' The types in the first two cases write no opening line; their summary is added after the
        ' details. The InputServiceChangeWarehouseHeader case sits inside #If False, so it is not
        ' compiled and that type lands in Case Else.
        Select Case Type
            Case AccTypes.WarehouseType.ResidKala, _
                    AccTypes.WarehouseType.BargashtAzForoshKala, _
                    AccTypes.WarehouseType.ForoshKala, _
                    AccTypes.WarehouseType.BargashtAzKharid
            Case AccTypes.WarehouseType.ResidTolidKala
#If False Then
            Case AccTypes.WarehouseType.InputServiceChangeWarehouseHeader
#End If
            Case Else
                'Sum Amount of WarehouseDets
                DocItemRow = tblDocs.NewAccDocItemRow
                ' For HavaleKala, a configured fixed out account with a nonzero TotalID takes the
                ' summary debit. Otherwise, and for every other type reaching here, the four-level
                ' person account on the header is used.
                If Type = AccTypes.WarehouseType.HavaleKala AndAlso AccTools.SharedData.AppConfig.Warehouse.FixedOutAccount.TotalID <> 0 Then
                    DocItemRow.TotalID = AccTools.SharedData.AppConfig.Warehouse.FixedOutAccount.TotalID
                    DocItemRow.ControlID = AccTools.SharedData.AppConfig.Warehouse.FixedOutAccount.ControlID
                    DocItemRow.DetailID1 = AccTools.SharedData.AppConfig.Warehouse.FixedOutAccount.DetailID1
                    DocItemRow.DetailID2 = AccTools.SharedData.AppConfig.Warehouse.FixedOutAccount.DetailID2
                Else
                    DocItemRow.TotalID = Row.PersonTotalID
                    DocItemRow.ControlID = Row.PersonControlID
                    DocItemRow.DetailID1 = Row.PersonDetailID1
                    DocItemRow.DetailID2 = Row.PersonDetailID2
                End If
                DocItemRow.Debit = AmountTotal
                DocItemRow.Credit = 0
                DocItemRow.Description = WareDesc
                DocItemRow.RelationID = 0
                DocItemRow.HeaderID = 0
                ' Example: called with ShowOrder=1 for HavaleKala and two detail rows, the summary
                ' gets 1 and the details get 2 and 3.
                DocItemRow.ShowOrder = ShowOrder : ShowOrder += 1
                DocItemRow.UpdateDate = Now
                DocItemRow.Updater = 0
                DocItemRow.CostCenter = Row.CostCenter
                DocItemRow.Project = Row.Project
                tblDocs.AddAccDocItemRow(DocItemRow)
        End Select

        ' Each detail of the header becomes one doc item. GetAccWarehouseDetailsRows follows the
        ' dataset relation, so the details must already be loaded into the same dsDoc.
        For Each WareDetRow As dsDoc.AccWarehouseDetailsRow In Row.GetAccWarehouseDetailsRows
            DetailDesc = GenerateDocDescription(WareDetRow, Type)
            DocItemRow = tblDocs.NewAccDocItemRow
            ' The new item's ID is stored on the detail before the item is added, linking each
            ' detail to the line generated for it.
            WareDetRow.DocItemID = DocItemRow.ID
            ' The account starts as the account list entry matching the detail's order account.
            ' When UseTotalBuyForDoc is set, that lookup is replaced by the corresponding Buy
            ' account from GetCorespondAcc. If the chosen lookup returns Nothing, the detail's own
            ' Order IDs are used unchanged.
            Dim Row1 As dsAccounts.AccListRow = SharedData.FindAccListRow(WareDetRow.OrderTotalID, WareDetRow.OrderControlID, WareDetRow.OrderDetailID1, WareDetRow.OrderDetailID2, True, False)
            If SharedData.AppConfig.Warehouse.UseTotalBuyForDoc Then _
                Row1 = Common.GetCorespondAcc(Common.AccountType.Buy, WareDetRow.OrderTotalID, WareDetRow.OrderControlID, WareDetRow.OrderDetailID1, WareDetRow.OrderDetailID2)
            If Row1 Is Nothing Then
                DocItemRow.TotalID = WareDetRow.OrderTotalID
                DocItemRow.ControlID = WareDetRow.OrderControlID
                DocItemRow.DetailID1 = WareDetRow.OrderDetailID1
                DocItemRow.DetailID2 = WareDetRow.OrderDetailID2
            Else
                DocItemRow.TotalID = Row1.TotalID
                DocItemRow.ControlID = Row1.ControlID
                DocItemRow.DetailID1 = Row1.DetailID1
                DocItemRow.DetailID2 = Row1.DetailID2
            End If
            ' The side mirrors the header cases above, so the details and the summary land on
            ' opposite sides; each detail books its own TotalPrice.
            Select Case Type
                Case AccTypes.WarehouseType.ResidKala, _
                        AccTypes.WarehouseType.BargashtAzForoshKala, _
                        AccTypes.WarehouseType.ForoshKala, _
                        AccTypes.WarehouseType.BargashtAzKharid
                    DocItemRow.Debit = WareDetRow.TotalPrice
                    DocItemRow.Credit = 0
                Case AccTypes.WarehouseType.ResidTolidKala
                    DocItemRow.Debit = WareDetRow.TotalPrice
                    DocItemRow.Credit = 0
#If False Then
                Case AccTypes.WarehouseType.InputServiceChangeWarehouseHeader
                    DocItemRow.Debit = WareDetRow.TotalPrice
                    DocItemRow.Credit = 0
#End If
                Case Else
                    DocItemRow.Debit = 0
                    DocItemRow.Credit = WareDetRow.TotalPrice
            End Select
            DocItemRow.Description = DetailDesc
            DocItemRow.RelationID = 0
            DocItemRow.HeaderID = 0
            DocItemRow.ShowOrder = ShowOrder : ShowOrder += 1
            DocItemRow.UpdateDate = Now
            DocItemRow.Updater = 0
            ' Cost center and project always come from the header, not from the detail.
            DocItemRow.CostCenter = Row.CostCenter
            DocItemRow.Project = Row.Project
            tblDocs.AddAccDocItemRow(DocItemRow)
        Next

        'Sum Amount of WarehouseDets
        Select Case Type
            ' This is the closing credit line for the debit-side types. Case Else adds nothing
            ' because those types already got their summary line before the details.
            Case AccTypes.WarehouseType.ResidKala, _
                    AccTypes.WarehouseType.BargashtAzForoshKala, _
                    AccTypes.WarehouseType.ForoshKala, _
                    AccTypes.WarehouseType.BargashtAzKharid, _
                    AccTypes.WarehouseType.ResidTolidKala
#If False Then
                    AccTypes.WarehouseType.InputServiceChangeWarehouseHeader
#End If
                DocItemRow = tblDocs.NewAccDocItemRow
                ' The fixed input account of this warehouse is used only when Type is
                ' ResidKala and that account has a nonzero TotalID; otherwise the
                ' person's account is credited.
                Dim FixedAccount As AccConfigurationValues.Account = AccConfigurationValues.GetFixedInAccount(CType(Row.WarehouseID, Integer))
                If Type = AccTypes.WarehouseType.ResidKala AndAlso FixedAccount.TotalID <> 0 Then
                    DocItemRow.TotalID = FixedAccount.TotalID
                    DocItemRow.ControlID = FixedAccount.ControlID
                    DocItemRow.DetailID1 = FixedAccount.DetailID1
                    DocItemRow.DetailID2 = FixedAccount.DetailID2
                Else
                    DocItemRow.TotalID = Row.PersonTotalID
                    DocItemRow.ControlID = Row.PersonControlID
                    DocItemRow.DetailID1 = Row.PersonDetailID1
                    DocItemRow.DetailID2 = Row.PersonDetailID2
                End If
                DocItemRow.Debit = 0
                DocItemRow.Credit = AmountTotal
                DocItemRow.Description = WareDesc
                DocItemRow.RelationID = 0
                DocItemRow.HeaderID = 0
                ' ShowOrder is not advanced after this last line. Example: ForoshKala with
                ' ShowOrder=1 and detail prices 100 and 50 gives debits of 100 and 50 at orders 1
                ' and 2, and a credit of AmountTotal at order 3.
                DocItemRow.ShowOrder = ShowOrder
                DocItemRow.UpdateDate = Now
                DocItemRow.Updater = 0
                DocItemRow.CostCenter = Row.CostCenter
                DocItemRow.Project = Row.Project
                tblDocs.AddAccDocItemRow(DocItemRow)
            Case Else
        End Select

        ' Nothing is written to the database here. Besides the returned table, only the detail
        ' rows' DocItemID values were changed.
        Return tblDocs
    End Function
    ''' <summary>
    ''' Renumbers warehouse forms of WareType through the ReorderWarehouseNumbers stored procedure,
    ''' passing WareNo and StartNumber as given and returning the procedure's scalar result.
    ''' </summary>
    Public Function RearrangeWareNumbers(ByVal WareType As AccTypes.WarehouseType, ByVal WareNo As Integer, ByVal StartNumber As Integer) As Integer
        Return ExecuteProcedure("ReorderWarehouseNumbers", WareType, WareNo, StartNumber)
    End Function

#Region "Not Needed"
    Public Shared Function ExecuteProcedure(ByVal ProcedureName As String, ByVal WareType As AccTypes.WarehouseType, ByVal WareNo As Integer, ByVal StartNumber As Integer) As Integer
        Dim Command As New SqlCommand(ProcedureName, SharedData.MainConnection)
        Command.CommandTimeout = Command.Connection.ConnectionTimeout
        Dim IsClosed As Boolean = False
        Dim ReturnValue As Integer

        If SharedData.MainConnection.State = ConnectionState.Closed Then SharedData.MainConnection.Open() : IsClosed = True
        Try
            Command.CommandType = CommandType.StoredProcedure
            Command.Parameters.Add("@FormType", SqlDbType.Int)
            ' The enum value is bound as Int, while WareNo is widened into a BigInt parameter.
            Command.Parameters("@FormType").Value = WareType
            Command.Parameters.Add("@WarehouseNo", SqlDbType.BigInt)
            Command.Parameters("@WarehouseNo").Value = WareNo
            Command.Parameters.Add("@StartNumber", SqlDbType.Int)
            Command.Parameters("@StartNumber").Value = StartNumber
            ReturnValue = CInt(Command.ExecuteScalar)
        Finally
            If IsClosed Then SharedData.MainConnection.Close()
        End Try
        Return ReturnValue
    End Function

    Public Function DeleteFull(ByVal WareID As Long, Optional ByVal OnlyRelation As Boolean = False) As Boolean
        Dim Command As New SqlCommand("DeleteWarehouseAndRelations", SharedData.MainConnection)
        Command.CommandTimeout = Command.Connection.ConnectionTimeout

        Dim IsClosed As Boolean = False
        Dim Result As Boolean
        If SharedData.MainConnection.State = ConnectionState.Closed Then SharedData.MainConnection.Open() : IsClosed = True
        Try
            Command.CommandType = CommandType.StoredProcedure
            Command.Parameters.Add("@WarehouseID", SqlDbType.BigInt)
            Command.Parameters("@WarehouseID").Value = WareID

            Command.Parameters.Add("@OnlyRelation", SqlDbType.Bit)
            Command.Parameters("@OnlyRelation").Value = IIf(OnlyRelation, 1, 0)

            Command.Parameters.Add("@wNotFactor", SqlDbType.Bit)
            Command.Parameters("@wNotFactor").Value = 0
            Command.Parameters.Add("@wNotSellFactor", SqlDbType.Bit)
            Command.Parameters("@wNotSellFactor").Value = 0

            Result = CBool(Command.ExecuteScalar)
        Finally
            If IsClosed Then SharedData.MainConnection.Close()
        End Try
        Return Result
    End Function
    ''' <summary>
    ''' Loads into ds the AccWarehouse rows of one warehouse with Number from NumFrom to NumTo
    ''' inclusive, their detail rows, and the AccDocHeader and AccDocItem rows with ID 0. Types is
    ''' an optional comma-separated InorOut filter; an empty string means no filter.
    ''' </summary>
    Public Sub FillByNumber(ByVal ds As dsDoc, ByVal NumFrom As Integer, ByVal NumTo As Integer, ByVal Types As String, ByVal WarehouseID As Long)
        Dim cmdFactor As New SqlCommand("", Connection)
        cmdFactor.CommandTimeout = cmdFactor.Connection.ConnectionTimeout
        ' When OpenConn returns true, the command is enlisted in LockTrans. CloseConn in Finally
        ' runs either way.
        If OpenConn() Then cmdFactor.Transaction = LockTrans

        Try
            ' Constraints are switched off before the loads and are not turned back on here. Child
            ' details are cleared before their parent headers.
            ds.EnforceConstraints = False
            ds.AccWarehouseDetails.Clear()
            ds.AccWarehouse.Clear()

            cmdFactor.CommandText = "SELECT * FROM AccWarehouse WITH(NOLOCK) where WarehouseID=" & WarehouseID & " AND Number between " + NumFrom.ToString + " AND " + NumTo.ToString
            If Types.Length > 0 Then
                Dim TypeNames As New System.Collections.Generic.List(Of String)
                ' Each value is trimmed of spaces and single quotes and bound as its own
                ' parameter. Example: Types "'1', '3'" gives @InorOut0="1" and @InorOut1="3", and
                ' appends AND InorOut in (@InorOut0,@InorOut1).
                For Each TypeValue As String In Types.Split(","c)
                    Dim TypeName As String = "@InorOut" & TypeNames.Count
                    cmdFactor.Parameters.AddWithValue(TypeName, TypeValue.Trim.Trim("'"c))
                    TypeNames.Add(TypeName)
                Next
                cmdFactor.CommandText += " AND InorOut in (" & String.Join(",", TypeNames) & ")"
            End If

            ds.AccWarehouse.Load(cmdFactor.ExecuteReader, LoadOption.OverwriteChanges)
            ' The ID string built from the loaded headers is placed directly after IN in the next
            ' query, so detail loading depends on GetIDList's output format.
            Dim IDs As String = GetIDList(ds.AccWarehouse, "ID", False)


            cmdFactor.CommandText = "SELECT * FROM AccWarehouseDetails WITH(NOLOCK) where WarehouseID in " & IDs
            ds.AccWarehouseDetails.Load(cmdFactor.ExecuteReader, LoadOption.OverwriteChanges)
            ' These two queries match only rows with ID 0 and load them into the doc header and
            ' doc item tables alongside the warehouse data.
            cmdFactor.CommandText = "SELECT * FROM AccDocHeader WITH(NOLOCK) where ID=0"
            ds.AccDocHeader.Load(cmdFactor.ExecuteReader, LoadOption.OverwriteChanges)
            cmdFactor.CommandText = "SELECT * FROM AccDocItem WITH(NOLOCK) where ID=0"
            ds.AccDocItem.Load(cmdFactor.ExecuteReader, LoadOption.OverwriteChanges)
        Finally
            CloseConn()
        End Try

    End Sub
    ''' <summary>
    ''' Returns the highest AccWarehouse ID in this warehouse with InOROut=1 whose Number equals the
    ''' largest Number among InOROut=1 forms holding a pending detail. It returns 0 when the query
    ''' yields nothing or NULL. Pending means Request&gt;0 and VRequest is NULL or differs from
    ''' Request.
    ''' </summary>
    Public Function GetLastUnverified(ByVal WarehouseID As Long) As Long
        Dim Cmd As New SqlCommand("select max(ID) from AccWarehouse With(NOLOCK) where WarehouseID=" & WarehouseID & " and InOROut=1" _
        & " and Number in " & _
        "(select Max(Number) from AccWarehouse With(NOLOCK) where InOROut=1 AND ID in (select WarehouseID from AccWarehouseDetails With(NOLOCK) where Request>0 AND (VRequest is null or VRequest<>Request)))", Me.Connection)
        Cmd.CommandTimeout = Cmd.Connection.ConnectionTimeout
        If OpenConn() Then Cmd.Transaction = LockTrans
        Try
            Dim Res As Object = Cmd.ExecuteScalar
            If Res Is Nothing OrElse Res Is DBNull.Value Then Return 0
            Return CLng(Res)
        Finally
            CloseConn()
        End Try
    End Function
    ''' <summary>
    ''' Returns the lowest ID in this warehouse with InOROut=1 that has at least one pending detail,
    ''' or 0 if there is none. Running SetAsDelivered on a detail removes it from this set.
    ''' </summary>
    Public Function GetFirstUnverified(ByVal WarehouseID As Long) As Long
        Dim Cmd As New SqlCommand("select Min(ID) from AccWarehouse With(NOLOCK) where WarehouseID=" & WarehouseID & " and InOROut=1" _
        & " AND ID in (select WarehouseID from AccWarehouseDetails With(NOLOCK) where Request>0 AND (VRequest is null or VRequest<>Request))", Me.Connection)
        Cmd.CommandTimeout = Cmd.Connection.ConnectionTimeout
        If OpenConn() Then Cmd.Transaction = LockTrans
        Try
            Dim Res As Object = Cmd.ExecuteScalar
            If Res Is Nothing OrElse Res Is DBNull.Value Then Return 0
            Return CLng(Res)
        Finally
            CloseConn()
        End Try
    End Function
    ''' <summary>
    ''' Marks one detail as delivered by copying Request into VRequest, which drops it from the
    ''' pending set used by the two queries above. True means only that no exception was raised,
    ''' including when no row has that ID. On an exception a message is shown and False is returned.
    ''' </summary>
    Public Function SetAsDelivered(ByVal WareDetailID As Long) As Boolean
        Dim Cmd As New SqlCommand("UPDATE AccWarehouseDetails SET VRequest=Request where ID=" & WareDetailID, Connection)
        Cmd.CommandTimeout = Cmd.Connection.ConnectionTimeout
        If OpenConn() Then Cmd.Transaction = LockTrans
        Try
            Cmd.ExecuteScalar()
            Return True
        Catch ex As Exception
            azExceptionShow.Show(ex, "", "در خواندن اطلاعات رسیدها، خطای پیش بینی نشده بوجود آمد.")
            Return False
        Finally
            CloseConn()
        End Try
    End Function


    ''' <summary>
    ''' Finds the warehouse detail holding a serial number and returns it only while the serial is
    ''' in stock. Input types count +1 and other types -1, so a serial received once and issued once
    ''' sums to 0 and is treated as delivered. With ShowMsg false no message appears, but the return
    ''' values are the same.
    ''' </summary>
    Public Shared Function FindWarehouseDetailBySerial(ByVal WarehouseNum As Integer, ByVal SerialNo As String, ByVal ExceptionRow As dsDoc.AccWarehouseDetailsRow, ByVal ShowMsg As Boolean) As dsDoc.AccWarehouseDetailsRow
        ' Serials are compared after trimming and upper-casing, so " ab12 " is searched as "AB12".
        SerialNo = SerialNo.Trim.ToUpper
        ' This subquery selects the detail IDs whose active (flags=0) delivery record covers the
        ' serial within its VSerialFrom..VSerialTo range.
        Dim DeliveryIDs As String = "(select WareDetailsID from AccWarehouseDelivery With(NoLock) where flags=0 and @SerialNo Between VSerialFrom AND VSerialTo)"
        ' D takes view rows whose own range contains the serial, or whose ID is in DeliveryIDs;
        ' AND binds before OR, so the length check applies only to the first condition. BETWEEN on
        ' strings compares character by character, so "15" lies between "100" and "200", but its
        ' length differs and it is excluded. SerialFrom2 and SerialTo2 prefer the delivery range
        ' over the detail's own range.
        Dim sql As String = "select * from (select D.id, D.WarehouseNo, D.FormType, d.OrderTotalID, d.OrderControlID, d.OrderDetailID1, d.OrderDetailID2, CASE WHEN D.InOrOut in " & AccTypes.WareStrTypeInputs.Replace("''", "'") & " THEN 1 else -1 END as NumExists, coalesce(V.VSerialFrom, D.SerialFrom) as SerialFrom2, coalesce(v.VSerialTo, D.SerialTo) as SerialTo2 " + vbCr + _
                            " from (select * from ViwAccWareHouse where Len(@SerialNo)=Len(SerialFrom) and @SerialNo Between SerialFrom AND SerialTo or id in " + DeliveryIDs + ") as D " + vbCr + _
                            "  LEFT outer join (select WareDetailsID,VSerialFrom,VSerialTo from AccWarehouseDelivery With(NoLock) where flags=0 and WareDetailsID in " + DeliveryIDs + ") as V on D.ID = V.WareDetailsID) t where "


        ' A WarehouseNum of 0 or less searches all warehouses. ExceptionRow lets the caller skip
        ' its own row.
        If WarehouseNum > 0 Then sql += " WarehouseNo = " + WarehouseNum.ToString + " AND "
        If ExceptionRow IsNot Nothing Then sql += " ID <> " + ExceptionRow.ID.ToString + " AND "
        sql += "@SerialNo Between SerialFrom2 AND SerialTo2 ORDER BY ID"
        Dim Cmd As New SqlCommand(sql, SharedData.MainConnection)
        Cmd.CommandTimeout = SharedData.MainConnection.ConnectionTimeout
        Cmd.Parameters.Add("@SerialNo", SqlDbType.VarChar).Value = SerialNo
        Dim da As New SqlDataAdapter(Cmd)
        If SharedData.MainConnection.State <> ConnectionState.Open Then SharedData.MainConnection.Open()
        Dim ds As New dsDoc
        Try
            ds.EnforceConstraints = False
            ' Fill, with the adapter's default MissingSchemaAction of Add, adds the extra
            ' NumExists, SerialFrom2 and SerialTo2 columns to the table, which is why
            ' row("NumExists") can be read below.
            da.Fill(ds.AccWarehouseDetails)
            Dim NumExists As Integer = 0
            For Each row As dsDoc.AccWarehouseDetailsRow In ds.AccWarehouseDetails
                NumExists += CInt(row("NumExists"))
            Next
            ' A sum above 1 shows a duplicate warning but still falls through to return the last
            ' row by ID, and a sum of exactly 1 also returns the last row. A sum of 0 or below
            ' returns Nothing, with one message if rows were found and another if none were.
            If NumExists > 1 Then
                If ShowMsg Then AzMsgBox.Show("شماره سریال «" & SerialNo & "» در بیش از یک رسید انبار (" & ds.AccWarehouseDetails.Count & " رسید انبار) وجود دارد.")
            ElseIf NumExists <= 0 Then
                If ShowMsg Then
                    If ds.AccWarehouseDetails.Count > 0 Then
                        AzMsgBox.Show("شماره سریال «" & SerialNo & "» تحویل شده است.")
                    Else
                        AzMsgBox.Show("شماره سریال «" & SerialNo & "» در هیچیک از رسیدهای انبار وجود ندارد.")
                    End If
                End If
                Return Nothing
            End If
            If NumExists > 0 Then Return ds.AccWarehouseDetails(ds.AccWarehouseDetails.Count - 1)
        Catch ex As Exception
            azExceptionShow.Show(ex, "", "در خواندن اطلاعات رسیدها، خطای پیش بینی نشده بوجود آمد.")
        Finally
            ' MainConnection is closed here even if it was already open on entry.
            SharedData.MainConnection.Close()
        End Try
        Return Nothing
    End Function

    ''' <summary>
    ''' Returns True when at least one input-type row in ViwAccWareHouse for this four-level account
    ''' has a SerialFrom longer than five characters. It returns False on no rows, NULL or zero, and
    ''' also after an exception once the message has been shown. The connection is closed in Finally
    ''' regardless of its prior state.
    ''' </summary>
    Public Shared Function HasSerial(ByVal Row As dsAccounts.AccListRow) As Boolean
        Dim sql As String = "select Count(SerialFrom) as Num from ViwAccWareHouse WHERE InOrOut in " & AccTypes.WareStrTypeInputs.Replace("''", "'") & " AND Len(SerialFrom)>5" + vbCr + _
        " AND OrderTotalID=" & Row.TotalID & " AND OrderControlID=" & Row.ControlID & _
        " AND OrderDetailID1=" & Row.DetailID1 & " AND OrderDetailID2=" & Row.DetailID2
        Dim Cmd As New SqlCommand(sql, SharedData.MainConnection)
        Cmd.CommandTimeout = SharedData.MainConnection.ConnectionTimeout
        If SharedData.MainConnection.State <> ConnectionState.Open Then SharedData.MainConnection.Open()

        Try
            Dim res As Object = Cmd.ExecuteScalar
            If res Is Nothing OrElse res Is DBNull.Value OrElse CType(res, Long) <= 0 Then Return False Else Return True

        Catch ex As Exception
            azExceptionShow.Show(ex, "", "در خواندن اطلاعات رسیدها، خطای پیش بینی نشده بوجود آمد.")
        Finally
            SharedData.MainConnection.Close()
        End Try
        Return False
    End Function


    ''' <summary>
    ''' Returns the active (Flags=0) delivery row whose VSerial range contains the trimmed,
    ''' upper-cased serial, skipping ExceptionRow if one is given. More than one match always shows
    ''' a warning and then returns the first row. No match returns Nothing without a message, and an
    ''' exception shows a message and returns Nothing.
    ''' </summary>
    Public Shared Function FindWarehouseDeliveryBySerial(ByVal SerialNo As String, Optional ByVal ExceptionRow As dsDoc.AccWarehouseDeliveryRow = Nothing) As dsDoc.AccWarehouseDeliveryRow
        SerialNo = SerialNo.Trim.ToUpper
        Dim sql As String = "select * from AccWarehouseDelivery With(NoLock) where Flags=0 AND"
        If ExceptionRow IsNot Nothing Then sql += " ID <> " & ExceptionRow.ID & " AND "
        sql += " @SerialNo Between VSerialFrom AND VSerialTo"
        Dim Cmd As New SqlCommand(sql, SharedData.MainConnection)
        Cmd.CommandTimeout = SharedData.MainConnection.ConnectionTimeout
        ' The serial is bound as NVarChar here, while FindWarehouseDetailBySerial binds it as
        ' VarChar.
        Cmd.Parameters.Add("@SerialNo", SqlDbType.NVarChar).Value = SerialNo
        Dim da As New SqlDataAdapter(Cmd)
        If SharedData.MainConnection.State <> ConnectionState.Open Then SharedData.MainConnection.Open()
        Dim tbl As New dsDoc.AccWarehouseDeliveryDataTable
        Try
            da.Fill(tbl)
            If tbl.Count > 1 Then
                AzMsgBox.Show("شماره سریال «" & SerialNo & "» در بیش از یک بند تحویل انبار (" & tbl.Count & " بند) وجود دارد.")
            ElseIf tbl.Count <= 0 Then
                Return Nothing
            End If
            If tbl.Count > 0 Then Return tbl(0)
        Catch ex As Exception
            azExceptionShow.Show(ex, "", "در خواندن اطلاعات، خطای پیش بینی نشده بوجود آمد.")
        Finally
            SharedData.MainConnection.Close()
        End Try
        Return Nothing
    End Function

#End Region

#Region "Fill List"
    ''' <summary>
    ''' Fills a combobox with one item per warehouse from 1 to MaxWarehouseCount, shown as "code -
    ''' name", or as "name(i)" when the code is blank. When ac is given, each item also shows that
    ''' account's nonzero remainder in that warehouse. Item i-1 stands for warehouse i.
    ''' </summary>
    Public Sub FillWarehouseList(ByVal cb As ComboBox, ByVal ac As dsAccounts.AccListRow)
        Dim SelIndex As Integer = cb.SelectedIndex
        ' With no current selection, AppConfig.Factor.WarehouseNo is used directly as the item
        ' index. It must therefore lie between -1 and MaxWarehouseCount-1, or setting
        ' SelectedIndex at the end throws.
        If SelIndex < 0 Then SelIndex = SharedData.AppConfig.Factor.WarehouseNo
        cb.Items.Clear()
        For i As Integer = 1 To SharedData.AppConfig.Warehouse.MaxWarehouseCount
            Dim WareName As String = SharedData.AppConfig.Warehouse.WareNames(i).Trim
            If SharedData.AppConfig.Warehouse.WareCodes(i).Trim.Length > 0 Then
                WareName = SharedData.AppConfig.Warehouse.WareCodes(i).Trim + " - " + WareName
            Else
                WareName += "(" & i & ")"
            End If
            If ac IsNot Nothing Then
                Dim Remainder As Decimal = GetRemainder(i, ac)
                ' Example: Decimals of 2 gives the format N2, so a remainder of 1234.5 is shown as
                ' " [1,234.50]" using the current culture's separators. A zero remainder adds
                ' nothing.
                If Remainder <> 0 Then WareName += " [" & Remainder.ToString("N" & SharedData.AppConfig.Warehouse.Decimals) + "]"
            End If
            WareName = StandardText(WareName, False)
            WareName = ReversNumFromStandardText(WareName)
            cb.Items.Add(WareName)
        Next
        cb.SelectedIndex = SelIndex
    End Sub

    ''' <summary>
    ''' Rebuilds the WareNames table of the dsTempReport behind ds; DataSource must be that dataset
    ''' type or the CType fails. The optional all, unknown and custom rows all get ID 0, code "000"
    ''' and True in the last field, so they cannot be told apart by ID. Real warehouses get their
    ''' number as a Short and False.
    ''' </summary>
    Public Shared Sub FillWarehouseList(ByVal ds As BindingSource, Optional ByVal AddAll As Boolean = False, Optional ByVal AddUnknown As Boolean = True, Optional ByVal AddItemName As String = "")
        Dim tbl As dsTempReport.WareNamesDataTable = CType(ds.DataSource, dsTempReport).WareNames
        tbl.Clear()
        If AddAll Then tbl.AddWareNamesRow(0, "همه انبارها", "000", True)
        If AddUnknown Then tbl.AddWareNamesRow(0, "انبار نامشخص", "000", True)
        If AddItemName.Trim.Length > 0 Then tbl.AddWareNamesRow(0, AddItemName, "000", True)
        For i As Integer = 1 To SharedData.AppConfig.Warehouse.MaxWarehouseCount
            Dim WareName As String = ""
            ' A "* " prefix marks each warehouse for which HasWarehouseAccessEx returns true.
            If HasWarehouseAccessEx(i) Then WareName = "* "
            Dim WareDesc As String = StandardText(SharedData.AppConfig.Warehouse.WareNames(i).Trim)
            WareDesc = ReversNumFromStandardText(WareDesc)
            tbl.AddWareNamesRow(CShort(i), WareName & WareDesc, SharedData.AppConfig.Warehouse.WareCodes(i).Trim, False)
        Next
    End Sub

    ''' <summary>
    ''' Builds the same list as the BindingSource overload, but as plain combobox strings with the
    ''' warehouse code joined into the text.
    ''' </summary>
    Public Shared Sub FillWarehouseList(ByVal cb As ComboBox, Optional ByVal AddAll As Boolean = False, Optional ByVal AddUnknown As Boolean = True, Optional ByVal AddItemName As String = "")
        Dim SelIndex As Integer = cb.SelectedIndex
        cb.Items.Clear()
        If AddAll Then cb.Items.Add("همه انبارها")
        If AddUnknown Then cb.Items.Add("انبار نامشخص")
        If AddItemName.Trim.Length > 0 Then cb.Items.Add(AddItemName)
        For i As Integer = 1 To SharedData.AppConfig.Warehouse.MaxWarehouseCount
            Dim WareName As String = ""
            If HasWarehouseAccessEx(i) Then WareName = "* "
            Dim WareDesc As String = StandardText(SharedData.AppConfig.Warehouse.WareNames(i).Trim)
            If SharedData.AppConfig.Warehouse.WareCodes(i).Trim.Length > 0 Then
                WareDesc = SharedData.AppConfig.Warehouse.WareCodes(i).Trim + " - " + WareDesc
            Else
                WareDesc += "(" & i & ")"
            End If
            WareDesc = ReversNumFromStandardText(WareDesc)
            cb.Items.Add(WareName & WareDesc)
        Next
        ' The previous index is restored only when it is above 0, so a previous selection of the
        ' first item, or no selection, leaves nothing selected after Clear. The index is
        ' positional: changing AddAll, AddUnknown or AddItemName between calls shifts which
        ' warehouse it points to.
        If SelIndex > 0 Then cb.SelectedIndex = SelIndex
    End Sub
#End Region


End Class
