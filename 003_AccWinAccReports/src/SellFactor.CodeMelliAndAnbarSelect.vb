' Looks up previously used delivery details for a MelliCode from AccSellFactor rows, and fills an
' AnbarSelect table from warehouse detail rows joined with summed requests. Both methods build a
' SqlCommand on myConnection, attach LockTrans only when OpenConn returns True, and call CloseConn
' in a Finally block, so the shared connection is released on success and on error.
' FindByCodeMelli can search the previous year's database as well, and shows
' SellFactorAddressSelect when several distinct address groups match. FillAnbarSelect appends rows
' to the caller's table without clearing it, computing each row's remaining quantity and colour.
Imports AccWin.AccTools
Imports AccWin.AccTools.SharedData
Imports AccWinData
Imports FenletorLib


Partial Public Class SellFactor
    Implements IDisposable


    ''' <summary>
    ''' Groups matching sell-factor rows by every address field, so each row is one distinct
    ''' combination with its count. If nothing matches it returns False and leaves the ByRef outputs
    ''' untouched. If there is one group it fills the outputs and returns True. If there are
    ''' several, the user chooses one in a dialog: the choice returns True, while Cancel clears the
    ''' outputs and returns False.
    ''' </summary>
    Public Function FindByCodeMelli(ByVal CodeMelli As String, ByRef Address As String, ByRef City As String, ByRef Destination As String, ByRef Tel As String, ByRef PostalCode As String, ByRef FinancialCode As String, ByRef DestCode As String) As Boolean
        Using cmdSelect As New SqlClient.SqlCommand(String.Empty, myConnection)
            ' The command timeout is set to the connection's own timeout value.
            cmdSelect.CommandTimeout = cmdSelect.Connection.ConnectionTimeout
            ' Without an open transaction from OpenConn, the command runs without LockTrans.
            If OpenConn() Then
                cmdSelect.Transaction = LockTrans
            End If
            Dim dr As SqlClient.SqlDataReader = Nothing
            Try
                ' A trailing numeric token in the database name is taken as the year and the rest
                ' as the base name. For example, "Acc 1390" gives CenterYear 1390 and DBHamayesh
                ' "Acc", so the previous database becomes "Acc 1389".
                Dim SplitDBName() As String = MainConnection.Database.Split(New Char() {" "c})
                Dim CenterYear As Integer
                Dim DBHamayesh As String
                If SplitDBName.Length > 1 And IsNumeric(SplitDBName(SplitDBName.Length - 1)) Then
                    CenterYear = Integer.Parse(SplitDBName(SplitDBName.Length - 1))
                    DBHamayesh = String.Join(" ", SplitDBName, 0, SplitDBName.Length - 1)
                Else
                    ' With no numeric suffix, the whole name is kept and the year falls back to
                    ' 1385, so the previous name becomes "<name> 1384".
                    CenterYear = 1385
                    DBHamayesh = MainConnection.Database
                End If

                ' A Nothing CodeMelli is sent as an empty string, so the query then matches rows
                ' whose MelliCode is empty.
                cmdSelect.Parameters.AddWithValue("@MelliCode", If(CodeMelli, String.Empty))
                If AppConfig.Company.SellFactor.OrderLoadPrevYear Then
                    ' The previous-year name is checked through the @PrevDB parameter against
                    ' sys.databases, so a missing database falls back to the current-year query.
                    ' It is bracket-quoted, with "]" doubled, where it serves as an identifier.
                    Dim PrevDB As String = DBHamayesh & " " & CStr((CenterYear - 1))
                    cmdSelect.Parameters.AddWithValue("@PrevDB", PrevDB)
                    ' UNION merges rows that are identical across both databases. The same address
                    ' with different counts in each year still yields two rows.
                    cmdSelect.CommandText =
                        "IF  EXISTS (SELECT name FROM sys.databases WHERE name = @PrevDB) " &
                        "begin  " &
                        "Select Count(*) as Num, MelliCode, Address, Destination, City, Tel, PostalCode, FinancialCode, DestCode FROM AccSellFactor WITH(NOLOCK) WHERE MelliCode=@MelliCode GROUP BY MelliCode, Address, Destination, City, Tel, PostalCode, FinancialCode, DestCode  " &
                        "union  " &
                        "Select Count(*) as Num, MelliCode, Address, Destination, City, Tel, PostalCode, FinancialCode, DestCode FROM [" & PrevDB.Replace("]", "]]") & "].[dbo].[AccSellFactor] WITH(NOLOCK)  WHERE MelliCode=@MelliCode GROUP BY MelliCode, Address, Destination, City, Tel, PostalCode, FinancialCode, DestCode  " &
                        "end " &
                        "else  " &
                        "Select Count(*) as Num, MelliCode, Address, Destination, City, Tel, PostalCode, FinancialCode, DestCode FROM AccSellFactor WITH(NOLOCK)  WHERE MelliCode=@MelliCode GROUP BY MelliCode, Address, Destination, City, Tel, PostalCode, FinancialCode, DestCode "
                Else
                    cmdSelect.CommandText = "Select Count(*) as Num, MelliCode, Address, Destination, City, Tel, PostalCode, FinancialCode, DestCode FROM AccSellFactor WITH(NOLOCK)  WHERE MelliCode=@MelliCode GROUP BY MelliCode, Address, Destination, City, Tel, PostalCode, FinancialCode, DestCode "
                End If
                ' The query has no ORDER BY, so the row treated as first depends on the server's
                ' row order.
                dr = cmdSelect.ExecuteReader()
                If dr.Read() Then
                    If dr(0) > 0 Then
                        Dim FoundCount As Integer = dr(0)
                        ' IIf evaluates both branches and Trim is late-bound on the Object result.
                        ' DBNull becomes an empty string before trimming.
                        Address = IIf(dr.IsDBNull(2), String.Empty, dr(2)).trim
                        Destination = IIf(dr.IsDBNull(3), String.Empty, dr(3)).trim
                        ' A Destination starting with "@ac" is converted with
                        ' ReversNumFromStandardText and split on ";". Parts 1 to 4 are parsed as
                        ' Long ids for FindAccListRow, and the account title replaces the text
                        ' only when a row is found. A non-numeric part makes Long.Parse throw, and
                        ' that exception leaves the method after the Finally cleanup.
                        If Destination.StartsWith("@ac") Then
                            Dim Temp() As String = FenletorLib.Language.ReversNumFromStandardText(Destination).Split(";"c)
                            If Temp.Length >= 5 Then
                                Dim Acc As dsAccounts.AccListRow = SharedData.FindAccListRow(Long.Parse(Temp(1)), Long.Parse(Temp(2)), Long.Parse(Temp(3)), Long.Parse(Temp(4)), True, False)
                                If Acc IsNot Nothing Then
                                    Destination = Acc.Title
                                End If
                            End If
                        End If
                        City = IIf(dr.IsDBNull(4), String.Empty, dr(4)).trim
                        Tel = IIf(dr.IsDBNull(5), String.Empty, dr(5)).trim
                        PostalCode = IIf(dr.IsDBNull(6), String.Empty, dr(6)).trim
                        FinancialCode = IIf(dr.IsDBNull(7), String.Empty, dr(7)).trim
                        DestCode = IIf(dr.IsDBNull(8), String.Empty, dr(8)).trim
                        ' A second row means more than one address combination. The first row,
                        ' already read into the outputs, becomes the dialog's first entry and the
                        ' loop adds the rest.
                        If dr.Read() Then
                            Using frm As New SellFactorAddressSelect
                            frm.dsoTemp.FactorSelect.AddFactorSelectRow(CShort(FoundCount), City, Destination, Address, Tel, _
                                CodeMelli, PostalCode, FinancialCode, DestCode)
                            Dim i As Integer = 1
                            Do
                                i += 1
                                Dim Destination2 As String = IIf(dr.IsDBNull(3), String.Empty, dr(3)).trim
                                If Destination2.StartsWith("@ac") Then
                                    Dim Temp() As String = FenletorLib.Language.ReversNumFromStandardText(Destination2).Split(";"c)
                                    If Temp.Length >= 5 Then
                                        Dim Acc As dsAccounts.AccListRow = SharedData.FindAccListRow(Long.Parse(Temp(1)), Long.Parse(Temp(2)), Long.Parse(Temp(3)), Long.Parse(Temp(4)), True, False)
                                        If Acc IsNot Nothing Then
                                            Destination2 = Acc.Title
                                        End If
                                    End If
                                End If
                                ' A null count column is added as 0. Each later row gets the same
                                ' "@ac" destination lookup as the first.
                                frm.dsoTemp.FactorSelect.AddFactorSelectRow(IIf(dr.IsDBNull(0), 0, dr(0)), IIf(dr.IsDBNull(4), String.Empty, dr(4)).trim, Destination2, IIf(dr.IsDBNull(2), String.Empty, dr(2)).trim, _
                                IIf(dr.IsDBNull(5), String.Empty, dr(5)).trim, CodeMelli, IIf(dr.IsDBNull(6), String.Empty, dr(6)), IIf(dr.IsDBNull(7), String.Empty, dr(7)).trim, IIf(dr.IsDBNull(8), String.Empty, dr(8)).trim)

                            Loop While dr.Read()

                            ' Any dialog result other than Cancel is accepted, and the outputs are
                            ' taken from the form's properties.
                            If frm.ShowDialog <> Windows.Forms.DialogResult.Cancel Then
                                Address = frm.Address
                                Destination = frm.Destination
                                City = frm.City
                                Tel = frm.Tel
                                PostalCode = frm.PostalCode
                                FinancialCode = frm.FinancialCode
                                DestCode = frm.DestCode
                                Return True
                            Else
                                ' Outputs are cleared on Cancel so the caller cannot mistake the
                                ' first row's values for a selection.
                                Address = String.Empty
                                Destination = String.Empty
                                City = String.Empty
                                Tel = String.Empty
                                PostalCode = String.Empty
                                FinancialCode = String.Empty
                                DestCode = String.Empty
                                Return False
                            End If
                            End Using
                        End If
                    End If
                    ' With a single group, the outputs were already filled from that row.
                    Return True
                Else
                    Return False
                End If
            Finally
                ' The reader is closed before CloseConn, both on return and on exception.
                If dr IsNot Nothing AndAlso dr.IsClosed = False Then dr.Close()
                CloseConn()
            End Try
        End Using
    End Function

    ''' <summary>
    ''' Builds an optional order and warehouse/date filter, runs one query and appends one row per
    ''' kept warehouse detail to dt. It returns True whenever the query and the read loop finish;
    ''' exceptions propagate after the connection is closed.
    ''' </summary>
    Public Function FillAnbarSelect(ByRef dt As AccWinData.dsTemp.AnbarSelectDataTable, ByVal Order As AccWinData.dsAccounts.AccListRow, ByVal DateFrom As Date, ByVal DateTo As Date, ByVal WarehouseID As Integer, ByVal ShowAll As Boolean) As Boolean
        Dim OrderName As String = String.Empty
        Using cmdSelect As New SqlClient.SqlCommand(String.Empty, myConnection)
            cmdSelect.CommandTimeout = cmdSelect.Connection.ConnectionTimeout
            If OpenConn() Then
                cmdSelect.Transaction = LockTrans
            End If
            Try
                Dim whereClause As String = String.Empty
                ' TotalID is always filtered when an Order is given, while ControlID, DetailID1
                ' and DetailID2 are added only when greater than zero.
                If Order IsNot Nothing Then
                    whereClause = " AND OrderTotalID=" & Order.TotalID
                    If Order.ControlID > 0 Then
                        whereClause &= (" AND OrderControlID=" & Order.ControlID)
                    End If
                    If Order.DetailID1 > 0 Then
                        whereClause &= (" AND OrderDetailID1=" & Order.DetailID1)
                    End If
                    If Order.DetailID2 > 0 Then
                        whereClause &= (" AND OrderDetailID2=" & Order.DetailID2)
                    End If
                    OrderName = Order.Title
                End If
                ' The warehouse subquery is added when the date range is valid or a WarehouseID is
                ' given. Passing a DateFrom later than DateTo turns off the date filter, and with
                ' WarehouseID 0 no subquery is added at all.
                If DateFrom <= DateTo OrElse WarehouseID > 0 Then
                    whereClause &= " AND WarehouseID IN (Select ID from AccWarehouse WITH(NOLOCK) WHERE "
                    If WarehouseID > 0 Then
                        whereClause &= ("WarehouseID=" & WarehouseID)
                    End If
                    If DateFrom <= DateTo Then
                        ' " AND " is inserted only when the warehouse condition was already
                        ' written; otherwise the clause still ends with " WHERE ".
                        If Not whereClause.EndsWith(" WHERE ") Then whereClause &= " AND "
                        ' Dates are written as yyyy/MM/dd with the invariant culture, and SQL
                        ' Server style 111 parses that format, so the result does not depend on
                        ' the current culture.
                        whereClause &= " [Date] BETWEEN Convert(datetime, '" & DateFrom.ToString("yyyy/MM/dd", System.Globalization.CultureInfo.InvariantCulture) & "', 111) AND Convert(datetime, '" & DateTo.ToString("yyyy/MM/dd", System.Globalization.CultureInfo.InvariantCulture) & "', 111)"
                    End If
                    whereClause &= ")"
                End If
                ' Ware holds the detail rows with a non-empty, non-'0' SFMojavez plus the filters.
                ' Sell sums, per WareOrderID, the AccSellFactor requests multiplied by
                ' UnitMultiply (ControlA or ControlB rows) and the truck weights (ControlC rows).
                ' The outer joins keep details with no requests, giving NULL Sell columns. Rows
                ' are ordered by SFAnbarEnd1.
                cmdSelect.CommandText =
                    "select Ware.*, Sell.*, WareMain.Number, waremain.Date from " &
                    "(select ID, WarehouseID, SFKeshti, SFMojavez, SFTonaj, SFBarbari, SFMabda, SFCommision, SFAnbarStart, SFAnbarEnd1, SFAnbarEnd2, SFAfzayesh1, SFAfzayesh2, SFAfzayeshType, SFSarak, [Time], [Description], OrderTotalID, OrderControlID, OrderDetailID1, OrderDetailID2 " &
                    "from AccWarehouseDetails WITH(NOLOCK) where SFMojavez <> '' and SFMojavez <> '0' " & whereClause & ") as Ware  " &
                    "left outer join  " &
                    "( select WareOrderID, Sum(Request) as Request from ( " &
                    "Select WareOrderID, Sum(Request)*" & AppConfig.Company.SellFactor.UnitMultiply & " as Request " &
                    "FROM AccSellFactor WITH(NOLOCK) where WareOrderID>0 and (ControlA=1 OR ControlB=1) " &
                    "GROUP BY WareOrderID  " &
                    "union " &
                    "select WareOrderID, SUM(TrucksWeight) as Request from ViwAccSellFactorTrucks  WITH(NOLOCK) where WareOrderID>0 and ControlC=1 GROUP BY WareOrderID  " &
                    ") t GROUP BY WareOrderID) as Sell " &
                    " on Sell.WareOrderID=Ware.ID left outer join Accwarehouse as WareMain on Ware.WarehouseID=WareMain.ID  Order By SFAnbarEnd1 ASC"
                Dim dr As SqlClient.SqlDataReader = cmdSelect.ExecuteReader
                Try
                    Dim Num As Integer = 0
                    While dr.Read

                        ' Columns are read by position: Ware.* fills ordinals 0 to 20,
                        ' Sell.WareOrderID and Request are 21 and 22, and WareMain.Number and Date
                        ' are 23 and 24. Changing the select list shifts every later read.
                        If dr(0) > 0 Then
                            Num += 1
                            Dim i As Integer = 0
                            ' Each local takes the column at its current ordinal, whatever the
                            ' local's name suggests.
                            Dim WareRowID As Long = CType(IIf(dr.IsDBNull(i), 0, dr(i)), Long)
                            i += 2
                            Dim WareMojavez As String = IIf(dr.IsDBNull(i), String.Empty, dr(i)).trim
                            i += 1
                            Dim WareNumber As String = IIf(dr.IsDBNull(i), String.Empty, dr(i)).trim
                            i += 1
                            Dim SFKeshti As Decimal = CType(IIf(dr.IsDBNull(i), 0, dr(i)), Decimal)
                            i += 1
                            Dim SFMojavez As String = IIf(dr.IsDBNull(i), String.Empty, dr(i)).trim
                            i += 1
                            Dim SFTonaj As String = IIf(dr.IsDBNull(i), String.Empty, dr(i)).trim
                            i += 1
                            Dim SFBarbari As Double = CType(IIf(dr.IsDBNull(i), 0, dr(i)), Double)
                            i += 1
                            Dim Time As PersianDate = New PersianDate(IIf(dr.IsDBNull(i), Now.Date, dr(i)))
                            i += 1
                            Dim Time2 As PersianDate = New PersianDate(IIf(dr.IsDBNull(i), Now.Date, dr(i)))
                            i += 1
                            Dim Time3 As PersianDate = New PersianDate(IIf(dr.IsDBNull(i), Now.Date, dr(i)))
                            i += 1
                            Dim SFAnbarStart As Decimal = CType(IIf(dr.IsDBNull(i), 0, dr(i)), Decimal)
                            i += 1
                            Dim SFAnbarEnd1 As Decimal = CType(IIf(dr.IsDBNull(i), 0, dr(i)), Decimal)
                            i += 1
                            Dim SFAnbarEndType As Integer = CType(IIf(dr.IsDBNull(i), 0, dr(i)), Integer)
                            i += 1
                            Dim SFKosorat As Double = CType(IIf(dr.IsDBNull(i), 0, dr(i)), Double)
                            i += 1
                            i += 1
                            Dim Description As String = IIf(dr.IsDBNull(i), String.Empty, dr(i)).trim
                            Dim OrderPariod As Decimal
                            ' Ordinal 21 is NULL when no request joined, which leaves OrderPariod
                            ' at 0. Otherwise the request sum is divided by UnitMultiply, so 5000
                            ' with UnitMultiply 1000 gives 5.
                            i = 21
                            If dr.IsDBNull(21) Then
                                OrderPariod = 0
                            Else
                                OrderPariod = (CType(IIf(dr.IsDBNull(i + 1), 0, dr(i + 1)), Decimal) / AppConfig.Company.SellFactor.UnitMultiply)
                            End If
                            i += 1
                            i += 1
                            ' Ordinals 23 and 24 come from the joined AccWarehouse row, and a null
                            ' date falls back to today.
                            Dim OrderTotalID As Long = IIf(dr.IsDBNull(i), 0, dr(i))
                            i += 1
                            Dim WareDate As Date = IIf(dr.IsDBNull(i), Now.Date, dr(i))
                            ' Reduces SFAnbarStart by the SFKosorat percentage and then subtracts
                            ' OrderPariod. For example, start 200 with 2 percent gives 196, and
                            ' minus 50 leaves 146.
                            Dim AnbarReal As Decimal = CDec(CDbl((((100 - SFKosorat) * (SFAnbarStart)) / 100)) - OrderPariod)

                            ' A row is kept if ShowAll is set or AnbarReal is at least -ValueTo.
                            ' With ValueTo 10, a value of -5 is shown and -15 is skipped.
                            If ShowAll OrElse AnbarReal >= -AppConfig.Company.SellFactor.ValueTo Then
                                i = 15
                                Dim OrderType As Integer = IIf(dr.IsDBNull(i), 0, dr(i))
                                i += 2

                                ' Order is ByVal, so resetting it to Nothing makes each row look
                                ' up its own order ids at ordinals 17 to 20. OrderName is
                                ' overwritten only when a title is found.
                                If Order Is Nothing AndAlso Not IsDBNull(dr(i)) Then
                                    Order = FindAccListRow(CType(dr(i), Long), CType(IIf(IsDBNull(dr(i + 1)), 0, dr(i + 1)), Long), _
                                        CType(IIf(IsDBNull(dr(i + 2)), 0, dr(i + 2)), Long), CType(IIf(IsDBNull(dr(i + 3)), 0, dr(i + 3)), Long), True, False)
                                    If Order IsNot Nothing Then
                                        OrderName = Order.Title
                                    End If
                                    Order = Nothing
                                End If
                                ' The digit-order flag passed to Value is RevDate when
                                ' ChangeDigitShapes is on, and its negation otherwise. The same
                                ' rule is used for the three time columns below.
                                Dim SFMord As String = New PersianDate(WareDate).Value(AppConfig.Company.TarikhShamsi, IIf(AppConfig.Global.ChangeDigitShapes, AppConfig.Global.RevDate, Not AppConfig.Global.RevDate), Not AppConfig.Company.TarikhBaGharn, "/")
                                ' The label text is chosen by SFAnbarEndType = 1, and the last
                                ' argument is True when the type is 3 or more.
                                Dim NewRow As AccWinData.dsTemp.AnbarSelectRow = dt.AddAnbarSelectRow(WareMojavez, WareNumber.Trim, 0, 0, SFKeshti, _
                                AnbarReal, SFMojavez, SFTonaj, SFBarbari, Time.Value(AppConfig.Company.TarikhShamsi, IIf(AppConfig.Global.ChangeDigitShapes, AppConfig.Global.RevDate, Not AppConfig.Global.RevDate), Not AppConfig.Company.TarikhBaGharn, "/"), Time2.Value(AppConfig.Company.TarikhShamsi, IIf(AppConfig.Global.ChangeDigitShapes, AppConfig.Global.RevDate, Not AppConfig.Global.RevDate), Not AppConfig.Company.TarikhBaGharn, "/"), _
                                Time3.Value(AppConfig.Company.TarikhShamsi, IIf(AppConfig.Global.ChangeDigitShapes, AppConfig.Global.RevDate, Not AppConfig.Global.RevDate), Not AppConfig.Company.TarikhBaGharn, "/"), SFAnbarStart, SFAnbarEnd1, IIf(SFAnbarEndType = 1, "آسانسوری", "پلکانی"), SFKosorat, CStr(WareRowID), OrderType, Description, _
                                OrderName, False, CStr(OrderTotalID), SFMord, Not SFAnbarEndType < 3)
                                NewRow.SetBackColorNull()
                                ' Rows below ValueTo get ListSelectionColor2 as fore colour, and
                                ' the others have it cleared. For example, with ValueTo 10, an
                                ' AnbarReal of 4 is coloured.
                                If AnbarReal < AppConfig.Company.SellFactor.ValueTo Then
                                    NewRow.ForeColor = AccToolsSettings.ListSelectionColor2.ToArgb
                                Else
                                    NewRow.SetForeColorNull()
                                End If
                            Else
                                Num -= 1
                            End If
                        End If
                    End While
                Finally
                    ' The inner reader is closed before the outer Finally calls CloseConn.
                    If dr.IsClosed = False Then dr.Close()
                End Try

                Return True
            Finally
                CloseConn()
            End Try
        End Using
    End Function


End Class
