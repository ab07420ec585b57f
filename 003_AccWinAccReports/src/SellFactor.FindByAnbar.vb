' Looks up warehouse permit rows in AccWarehouseDetails and works out how much of each permit's
' quantity is still unsold, handing the results back through ByRef parameters. Each query joins
' the detail rows with a per-WareOrderID total built from AccSellFactor requests and
' ViwAccSellFactorTrucks weights. The remainder is the permit quantity, less the Sarak percentage,
' less what has already been issued. The account-based FindByAnbar fills a SellFactorAnbarSelect
' dialog with one row per permit and lets the user pick one, while the ID-based overload computes
' the same remainder for a single row with no UI. FindAnbarPersonPrice reads a detail row's
' NetPrice and then the person account on its parent AccWarehouse row. Each method calls OpenConn,
' joins LockTrans when that succeeds, and calls CloseConn in a Finally block.
Imports AccWin.AccTools
Imports FenletorLib

Partial Public Class SellFactor
    Implements IDisposable
    ''' <summary>
    ''' Lists the account's permit rows in a dialog and copies the chosen row's values into the
    ''' ByRef parameters. Ended is assigned only when the user confirms a row. On cancel, the ByRef
    ''' values keep whatever the last loaded row wrote.
    ''' </summary>
    Public Function FindByAnbar(ByVal OrderTotalID As Long, ByVal OrderControlID As Long, ByVal OrderDetailID1 As Long, ByVal OrderDetailID2 As Long,
                                ByRef ShomMojavez As String, ByRef RemTonaj As Decimal, ByRef Source As String, ByRef SelectedID As Long, ByRef Days As Integer, ByRef ResidDesc As String, ByVal ShowAll As Boolean, ByRef Ended As Boolean) As Integer
        'DataLoading -> 0:Failed 1:Succeded 2:NoRecord 3:NoSelected
        Using cmd As New SqlClient.SqlCommand(String.Empty, Me.myConnection)
            ' The command waits as long as the connection's own timeout allows.
            cmd.CommandTimeout = cmd.Connection.ConnectionTimeout
            ' When OpenConn succeeds, the command is given LockTrans, so the query runs inside the
            ' transaction the class holds on this connection.
            If Me.OpenConn() Then
                cmd.Transaction = Me.LockTrans
            End If
            Try
                Dim Name As String = String.Empty
                ' Name is the account title, or empty when no AccList row matches the four IDs. It
                ' is stored on every grid row.
                Dim Row As AccWinData.dsAccounts.AccListRow = SharedData.FindAccListRow(OrderTotalID, OrderControlID, OrderDetailID1, OrderDetailID2, True, False)
                If Row IsNot Nothing Then Name = Row.Title
                ' Only rows with a permit number that is not empty and not '0' are read.
                ' AccSellFactor requests are multiplied by UnitMultiply, while truck weights are
                ' taken as they are. Both are then summed per WareOrderID and divided back by
                ' UnitMultiply later. The reader below depends on this column order: 0 ID, 1
                ' WarehouseID, 2 to 14 the SF fields in the listed order, 15 Time, 16 Description,
                ' 17 WareOrderID, 18 Request, 19 Number, 20 Date.
                cmd.CommandText = "select Ware.*, Sell.*, WareMain.Number, waremain.Date " &
                " from" &
                " (select ID, WarehouseID, SFKeshti, SFMojavez, SFTonaj, SFBarbari, SFMabda, SFCommision, SFAnbarStart, SFAnbarEnd1, SFAnbarEnd2, SFAfzayesh1, SFAfzayesh2, SFAfzayeshType, SFSarak, " &
                " [Time], [Description] from AccWarehouseDetails WITH(NOLOCK) where SFMojavez <> '' and SFMojavez <> '0' and OrderTotalID=" & OrderTotalID & " AND OrderControlID=" & OrderControlID & " AND OrderDetailID1=" & OrderDetailID1 & " AND OrderDetailID2=" & OrderDetailID2 & ") as Ware " &
                " left outer join " &
                " ( select WareOrderID, Sum(Request) as Request from (" &
                " Select WareOrderID, Sum(Request)*" & SharedData.AppConfig.Company.SellFactor.UnitMultiply & " as Request FROM AccSellFactor WITH(NOLOCK) where WareOrderID>0 and (ControlA=1 OR ControlB=1) GROUP BY WareOrderID " &
                " union select WareOrderID, SUM(TrucksWeight) as Request from ViwAccSellFactorTrucks  WITH(NOLOCK) where WareOrderID>0 and ControlC=1 GROUP BY WareOrderID " &
                " ) t GROUP BY WareOrderID) as Sell " &
                " on Sell.WareOrderID=Ware.ID left outer join Accwarehouse As WareMain On Ware.WarehouseID=WareMain.ID  Order By SFAnbarEnd1 ASC"
                Dim rdr As SqlClient.SqlDataReader = cmd.ExecuteReader

                Dim Keshti As String
                Dim SharayetFarush As Long
                Dim Mojavez As String
                Dim MojavezCount As Decimal
                Dim Darb As String
                Dim Source2 As String
                Dim Tonaj As Double
                Dim AnbarStart As PersianDate
                Dim AnbarEnd1 As PersianDate
                Dim AnbarEnd2 As PersianDate
                Dim Afzayesh1 As Decimal
                Dim Afzayesh2 As Decimal
                Dim AfzayeshType As String
                Dim Sarak As Double
                Dim ForOut As Decimal
                Dim RemTonaj1 As Decimal
                ' Counter counts the rows that have a positive ID. It decides whether the dialog
                ' is shown or the outputs are cleared.
                Dim Counter As Integer = 0
                Using ReportForm As New SellFactorAnbarSelect
                Try
                    Dim Col As Integer = 0
                    While rdr.Read()
                        ' Rows whose ID is zero or negative are skipped and are not counted.
                        If rdr(0) > 0 Then
                            Counter += 1
                            Dim AnbarSelectRow As AccWinData.dsTemp.AnbarSelectRow
                            Col = 0

                            'Temp Info
                            SelectedID = CLng(IIf(rdr.IsDBNull(Col), 0, rdr(Col)))
                            ' Skips column 1 (WarehouseID), so Keshti is read from column 2.
                            Col += 2

                            Keshti = CType(IIf(rdr.IsDBNull(Col), String.Empty, rdr(Col)), String).Trim  'Keshti
                            Col += 1

                            Mojavez = CType(IIf(rdr.IsDBNull(Col), String.Empty, rdr(Col)), String).Trim  'Mojavez
                            Col += 1

                            MojavezCount = CType(IIf(rdr.IsDBNull(Col), 0, rdr(Col)), Decimal) 'Mojavez Tonaj
                            Col += 1

                            Darb = CType(IIf(rdr.IsDBNull(Col), String.Empty, rdr(Col)), String).Trim  'Mojavez Darb
                            Col += 1

                            Source2 = CType(IIf(rdr.IsDBNull(Col), String.Empty, rdr(Col)), String).Trim  'Mojavez mabda
                            Col += 1

                            Tonaj = CType(IIf(rdr.IsDBNull(Col), 0, rdr(Col)), Double) 'Mojavez Commision
                            Col += 1

                            ' A null start or end date falls back to today's date, so every grid
                            ' row gets a formatted date.
                            AnbarStart = New PersianDate(CDate(IIf(rdr.IsDBNull(Col), Now.Date, rdr(Col))))
                            Col += 1

                            AnbarEnd1 = New PersianDate(CDate(IIf(rdr.IsDBNull(Col), Now.Date, rdr(Col))))
                            Col += 1

                            AnbarEnd2 = New PersianDate(CDate(IIf(rdr.IsDBNull(Col), Now.Date, rdr(Col))))
                            Col += 1

                            Afzayesh1 = CType(IIf(rdr.IsDBNull(Col), 0, rdr(Col)), Decimal) 'Mojavez Afzayesh1
                            Col += 1

                            Afzayesh2 = CType(IIf(rdr.IsDBNull(Col), 0, rdr(Col)), Decimal) 'Mojavez Afzayesh2
                            Col += 1

                            ' A null type becomes "0". The string is later parsed with CDbl for
                            ' the label, the flag and the colour choice.
                            AfzayeshType = CStr(IIf(rdr.IsDBNull(Col), 0, rdr(Col))) 'Mojavez Type
                            Col += 1

                            Sarak = CDbl(IIf(rdr.IsDBNull(Col), 0, rdr(Col))) 'Mojavez Sarak
                            Col += 1
                            ' Column 15 (Time) is skipped here and read later as Days. Column 16
                            ' is Description.
                            Col += 1

                            ResidDesc = CType(IIf(rdr.IsDBNull(Col), String.Empty, rdr(Col)), String).Trim  'Mojavez USER
                            ' Jumps past column 17 (WareOrderID) to column 18, the summed Request
                            ' from the Sell subquery.
                            Col = 18

                            ' With no sales yet, the left join leaves Request null and nothing is
                            ' subtracted. Example: with UnitMultiply 1000, factor requests of 20
                            ' are scaled to 20000; adding a truck weight of 15000 gives 35000, so
                            ' ForOut is 35.
                            If rdr.IsDBNull(Col) Then
                                ForOut = 0
                            Else
                                ForOut = rdr(Col) / SharedData.AppConfig.Company.SellFactor.UnitMultiply
                            End If
                            Col += 1

                            ' Column 19 is the parent warehouse Number. Column 20, its Date,
                            ' becomes the expiry shown in the grid and falls back to today when
                            ' null.
                            SharayetFarush = CType(IIf(rdr.IsDBNull(Col), 0, rdr(Col)), Long)
                            Col += 1

                            Dim ExpireDate As Date = CType(IIf(rdr.IsDBNull(Col), Now.Date, rdr(Col)), Date)

                            'Mojavez Sarak
                            RemTonaj1 = CDec((((100 - Sarak) * MojavezCount) / 100) - ForOut)
                            ' RemTonaj1 takes Sarak as a percentage off the permit quantity and
                            ' then removes what was issued. For example, Sarak 2, quantity 500 and
                            ' ForOut 35 give 0.98 × 500 − 35 = 455. The ByRef outputs are
                            ' overwritten on every row, so after the loop they hold the last row
                            ' read. Because of the ORDER BY, that is the row with the latest
                            ' SFAnbarEnd1.
                            ShomMojavez = Mojavez
                            RemTonaj = RemTonaj1
                            Source = Source2
                            ' Days comes from the Time column (15). It is read here because Col
                            ' had already moved past it.
                            Col = 15
                            Days = CType(IIf(rdr.IsDBNull(Col), 0, rdr(Col)), Integer)
                            Col += 2
                            ' All dates are formatted with the same configuration flags. RevDate
                            ' is passed as it is when ChangeDigitShapes is on and inverted
                            ' otherwise, TarikhBaGharn is inverted, and '/' is the separator.
                            Dim Expire As String = New PersianDate(ExpireDate).Value(SharedData.AppConfig.Company.TarikhShamsi, IIf(SharedData.AppConfig.Global.ChangeDigitShapes, SharedData.AppConfig.Global.RevDate, Not SharedData.AppConfig.Global.RevDate), Not SharedData.AppConfig.Company.TarikhBaGharn, "/")
                            ' Adds one grid row. AfzayeshType 1 gets the first label text and any
                            ' other value gets the second. The final flag is true for types above
                            ' 2. SelectedID and SharayetFarush are stored as strings.
                            AnbarSelectRow = ReportForm.dsoTemp.AnbarSelect.AddAnbarSelectRow(Keshti, Mojavez.Trim, 0, 0,
                                                             MojavezCount, RemTonaj1,
                                                             Darb,
                                                             Source2,
                                                             Tonaj,
                                                             AnbarStart.Value(SharedData.AppConfig.Company.TarikhShamsi, IIf(SharedData.AppConfig.Global.ChangeDigitShapes, SharedData.AppConfig.Global.RevDate, Not SharedData.AppConfig.Global.RevDate), Not SharedData.AppConfig.Company.TarikhBaGharn, "/"),
                                                             AnbarEnd1.Value(SharedData.AppConfig.Company.TarikhShamsi, IIf(SharedData.AppConfig.Global.ChangeDigitShapes, SharedData.AppConfig.Global.RevDate, Not SharedData.AppConfig.Global.RevDate), Not SharedData.AppConfig.Company.TarikhBaGharn, "/"),
                                                             AnbarEnd2.Value(SharedData.AppConfig.Company.TarikhShamsi, IIf(SharedData.AppConfig.Global.ChangeDigitShapes, SharedData.AppConfig.Global.RevDate, Not SharedData.AppConfig.Global.RevDate), Not SharedData.AppConfig.Company.TarikhBaGharn, "/"),
                                                             Afzayesh1,
                                                             Afzayesh2,
                                                             IIf(CDbl(AfzayeshType) = 1, "آسانسوری", "پلکانی"),
                                                             Sarak,
                                                             CStr(SelectedID),
                                                             Days,
                                                             ResidDesc,
                                                             Name,
                                                             False,
                                                             CStr(SharayetFarush), Expire,
                                                             (CDbl(AfzayeshType) > 2))
                            ' Back colour is left unset. Rows whose remainder is below ValueTo get
                            ' ListSelectionColor2, otherwise types 3 and 4 get
                            ' ListSelectionColor3, and every other row has its fore colour
                            ' cleared. The remainder test wins when both conditions apply.
                            AnbarSelectRow.SetBackColorNull()
                            If RemTonaj1 < SharedData.AppConfig.Company.SellFactor.ValueTo Then
                                AnbarSelectRow.ForeColor = AccToolsSettings.ListSelectionColor2.ToArgb
                            ElseIf CDbl(AfzayeshType) = 3 OrElse CDbl(AfzayeshType) = 4 Then
                                AnbarSelectRow.ForeColor = AccToolsSettings.ListSelectionColor3.ToArgb
                            Else
                                AnbarSelectRow.SetForeColorNull()
                            End If
                        End If
                    End While
                Finally
                    ' Closing the reader before the dialog opens frees the connection, since
                    ' SqlClient allows only one open reader per connection unless MARS is enabled.
                    If rdr.IsClosed = False Then rdr.Close()
                End Try
                ' With at least one counted row the user chooses, and ShowAll is passed on to the
                ' form.
                If Counter > 0 Then

                    ReportForm.ShowAll = ShowAll
                    ' Any result other than Cancel counts as a choice. The outputs are then taken
                    ' from the form's selection, replacing the last-row values written in the
                    ' loop.
                    If ReportForm.ShowDialog <> Windows.Forms.DialogResult.Cancel Then
                        Keshti = ReportForm.Keshti
                        Mojavez = ReportForm.Mojavez
                        MojavezCount = ReportForm.Tonaj
                        Darb = ReportForm.Barbari
                        Source2 = ReportForm.Mabda
                        Tonaj = ReportForm.Commision
                        AnbarStart = ReportForm.AnbarStart
                        AnbarEnd1 = ReportForm.AnbarEnd1
                        AnbarEnd2 = ReportForm.AnbarEnd2
                        Afzayesh1 = ReportForm.Afzayesh1
                        Afzayesh2 = ReportForm.Afzayesh2
                        AfzayeshType = ReportForm.AfzayeshType
                        Ended = ReportForm.isEnded
                        RemTonaj1 = ReportForm.Remainder
                        ResidDesc = ReportForm.ResidDesc
                        SelectedID = ReportForm.ID
                        rdr.Close()
                        RemTonaj = RemTonaj1
                        Source = Source2
                        ShomMojavez = Mojavez
                        Days = ReportForm.Days
                        rdr.Close()
                        Return 1
                    Else
                        Return 3
                    End If

                Else
                    ' No counted row, so the ByRef outputs are cleared while Ended and ResidDesc
                    ' stay as they were. With Counter still zero, the nested test below returns 3.
                    SelectedID = 0
                    Keshti = String.Empty
                    ShomMojavez = String.Empty
                    MojavezCount = 0
                    RemTonaj = 0
                    Darb = String.Empty
                    Source2 = String.Empty
                    Tonaj = 0
                    Source = String.Empty
                    AnbarStart = New PersianDate
                    AnbarEnd1 = New PersianDate
                    AnbarEnd2 = New PersianDate
                    Afzayesh1 = 0
                    Afzayesh2 = 0
                    AfzayeshType = "2"
                    Days = 0
                    If Counter > 0 Then
                        Return 2
                    Else
                        Return 3
                    End If
                End If
                End Using

            Finally
                ' Runs on every exit, including the Returns above, so each OpenConn is matched by
                ' a CloseConn.
                Me.CloseConn()
            End Try
        End Using

    End Function
    ''' <summary>
    ''' Computes the remainder of one AccWarehouseDetails row by ID, with no dialog. It returns True
    ''' and sets RemTonaj, ShomMojavez and ResidDesc only when the row exists and its ID is
    ''' positive. Unlike the account-based overload, it does not filter out empty or '0' permit
    ''' numbers.
    ''' </summary>
    Public Function FindByAnbar(ByVal WareID As Long, ByRef RemTonaj As Decimal, ByRef ShomMojavez As String, ByRef ResidDesc As String) As Boolean
        Using cmd1 As New SqlClient.SqlCommand(String.Empty, Me.myConnection)
            cmd1.CommandTimeout = cmd1.Connection.ConnectionTimeout
            ' Same timeout and LockTrans handling as the account-based overload.
            If Me.OpenConn() Then
                cmd1.Transaction = Me.LockTrans
            End If
            ' Starts as Nothing so the Finally check still works when ExecuteReader throws before
            ' a reader exists.
            Dim rdr As SqlClient.SqlDataReader = Nothing
            Try
                ' Same column layout as the account-based query (ID at 0 through Request at 18),
                ' filtered to a single ID.
                cmd1.CommandText = "Select Ware.*, Sell.*, WareMain.Number, waremain.Date" &
                " from (Select ID, WarehouseID, SFKeshti, SFMojavez, SFTonaj, SFBarbari, SFMabda, SFCommision, SFAnbarStart, SFAnbarEnd1, SFAnbarEnd2, SFAfzayesh1, SFAfzayesh2, SFAfzayeshType, SFSarak, Time, [Description] " &
                " from AccWarehouseDetails With(NOLOCK) where ID = " & WareID & ") As Ware " &
                " left outer join " &
                " ( Select WareOrderID, Sum(Request) As Request from ( Select WareOrderID, Sum(Request)*" & SharedData.AppConfig.Company.SellFactor.UnitMultiply & " As Request FROM AccSellFactor With(NOLOCK) where WareOrderID>0 And (ControlA=1 Or ControlB=1) GROUP BY WareOrderID " &
                " union Select WareOrderID, SUM(TrucksWeight) As Request from ViwAccSellFactorTrucks  With(NOLOCK) where WareOrderID>0 And ControlC=1 GROUP BY WareOrderID " &
                " ) t GROUP BY WareOrderID) As Sell " &
                " On Sell.WareOrderID=Ware.ID left outer join Accwarehouse As WareMain On Ware.WarehouseID=WareMain.ID Order By SFAnbarEnd1 ASC"
                rdr = cmd1.ExecuteReader
                ' The short-circuit keeps rdr(0) from being read when the query returns no row.
                If rdr.Read AndAlso rdr(0) > 0 Then

                    Dim Mojavez As String = CStr(IIf(rdr.IsDBNull(3), String.Empty, rdr(3))).Trim 'Mojavez
                    Dim MojavezCount As Decimal = CDec(IIf(rdr.IsDBNull(4), 0, rdr(4))) 'Mojavez Tonaj
                    Dim Sarak As Double = CDbl(IIf(rdr.IsDBNull(14), 0, rdr(14))) 'Mojavez Sarak
                    ' A null Description becomes the string "0" after conversion, not an empty
                    ' string.
                    ResidDesc = CType(IIf(rdr.IsDBNull(16), 0, rdr(16)), String) 'Mojavez USER
                    Dim ForOut As Decimal
                    If rdr.IsDBNull(18) Then
                        ForOut = 0
                    Else
                        ForOut = rdr(18) / SharedData.AppConfig.Company.SellFactor.UnitMultiply
                    End If
                    'Mojavez Sarak
                    Dim RemTonaj1 As Decimal = CDec(((((100 - Sarak) * MojavezCount) / 100)) - ForOut)
                    ' Same formula as the dialog path, and it is not clamped. For example,
                    ' quantity 100, Sarak 0 and ForOut 120 give −20.
                    RemTonaj = RemTonaj1
                    ShomMojavez = Mojavez
                    rdr.Close()
                    Return True
                Else : rdr.Close() : Return False : End If
            Finally
                ' Closes the reader if an exception left it open, then releases the connection on
                ' every path.
                If rdr IsNot Nothing AndAlso rdr.IsClosed = False Then rdr.Close()
                Me.CloseConn()
            End Try
        End Using
    End Function
    ''' <summary>
    ''' Reads NetPrice and WarehouseID from detail row ItemID, then copies that warehouse header's
    ''' four person account IDs into Account. Price is written as soon as the detail row is found,
    ''' even if the header lookup then fails and the result is False. Null columns become 0.
    ''' </summary>
    Public Function FindAnbarPersonPrice(ByVal ItemID As Long, ByRef Account As AccConfigurationValues.Account, ByRef Price As Decimal) As Boolean
        Using cmd As New SqlClient.SqlCommand(String.Empty, Me.myConnection)
            cmd.CommandTimeout = cmd.Connection.ConnectionTimeout
            If Me.OpenConn() Then
                cmd.Transaction = Me.LockTrans
            End If
            Dim rd As SqlClient.SqlDataReader = Nothing
            Try
                cmd.CommandText = "Select NetPrice, WarehouseID from AccWarehouseDetails With(NOLOCK) where ID = " & ItemID
                rd = cmd.ExecuteReader

                If rd.Read Then
                    Price = CDec(IIf(rd.IsDBNull(0), 0, rd(0)))
                    Dim WareID As Long = CLng(IIf(rd.IsDBNull(1), 0, rd(1)))
                    ' The first reader must be closed before the same command and connection can
                    ' run the second query.
                    rd.Close()
                    cmd.CommandText = "Select PersonTotalID, PersonControlID, PersonDetailID1, PersonDetailID2 from AccWarehouse With(NOLOCK) where ID = " & WareID
                    rd = cmd.ExecuteReader
                    If rd.Read Then
                        Account.TotalID = CLng(IIf(rd.IsDBNull(0), 0, rd(0)))
                        Account.ControlID = CLng(IIf(rd.IsDBNull(1), 0, rd(1)))
                        Account.DetailID1 = CLng(IIf(rd.IsDBNull(2), 0, rd(2)))
                        Account.DetailID2 = CLng(IIf(rd.IsDBNull(3), 0, rd(3)))
                        rd.Close()
                        Return True
                    End If
                    rd.Close()
                Else
                    rd.Close()
                End If
                ' Reached when either lookup finds no row.
                Return False
            Finally
                If rd IsNot Nothing AndAlso rd.IsClosed = False Then rd.Close()
                Me.CloseConn()
            End Try
        End Using
    End Function

End Class
