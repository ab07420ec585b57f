' Looks up earlier sell-invoice rows in AccSellFactor for the order form and reads boundary values
' from it. The two Find methods fill their ByRef outputs from past invoices matched by postal code
' or destination, and show a SellFactorAddressSelect dialog when the user must choose between
' several distinct groups. The Is…Exists methods test whether a value is already used, UpdateMain
' saves a dataset table through the shared adapter, and the Get… methods return the first or last
' Number or date. Every method follows the same sequence: build a command on myConnection, call
' OpenConn, join LockTrans when OpenConn returns True, and call CloseConn in Finally.
Imports System.Data.SqlClient
Imports AccWinData
Imports AccWin.AccTools
Imports FenletorLib

Partial Public Class SellFactor
    Implements IDisposable
#Region "Search"
    ''' <summary>
    ''' Groups past invoices by every address column for one postal code. When there is exactly one
    ''' group, its values are copied straight to the outputs and True is returned. When there are
    ''' several, the user picks one in the dialog: True after a choice, False with all outputs
    ''' emptied after Cancel. When no row matches, False is returned and the ByRef arguments are
    ''' left as the caller passed them.
    ''' </summary>
    Public Function FindByPostalCode(PostalCode As String, ByRef Address As String, ByRef City As String _
              , ByRef Destination As String, ByRef Tel As String, ByRef CodeMelli As String, ByRef FinancialCode As String, ByRef DestCode As String) As Boolean
        Using myCmd As New SqlCommand(String.Empty, myConnection)
            ' The connection's timeout in seconds is reused as the command timeout.
            myCmd.CommandTimeout = myCmd.Connection.ConnectionTimeout
            ' The command joins LockTrans only when OpenConn returns True; the CloseConn in
            ' Finally is the matching call.
            If OpenConn() Then myCmd.Transaction = LockTrans
            Dim reader As SqlDataReader = Nothing
            Try
                ' The database name is split on spaces, and a numeric last token is taken as a
                ' year suffix. Example: "Acc 1399" gives BaseName "Acc" and yr 1399, so the
                ' previous-year database is "Acc 1398". Split always returns at least one element,
                ' so the index is valid even though And evaluates both sides.
                Dim db() = SharedData.MainConnection.Database.Split(New Char() {" "c})
                Dim yr As Integer
                Dim BaseName As String
                ' Without a numeric suffix, BaseName is the whole name and yr is fixed at 1385, so
                ' the lookup targets "<name> 1384".
                If db.Length > 1 And IsNumeric(db(db.Length - 1)) Then
                    yr = Integer.Parse(db(db.Length - 1))
                    BaseName = String.Join(" ", db, 0, db.Length - 1)
                Else
                    yr = 1385
                    BaseName = SharedData.MainConnection.Database
                End If

                ' The prior-year query first checks sys.databases, so a missing database falls
                ' back to the single-table query instead of failing. UNION drops only rows that
                ' are identical including Num, so a group with different counts in the two years
                ' appears twice. The database name cannot be a parameter, so it is bracket-quoted
                ' with "]" doubled.
                If SharedData.AppConfig.Company.SellFactor.OrderLoadPrevYear Then
                    Dim LastYear As String = BaseName & " " & (yr - 1)
                    myCmd.CommandText = "If  EXISTS (Select name FROM sys.databases WHERE name = @LastYear) " &
                                            "begin " &
                                                " Select Count(*) as Num, MelliCode, Address, Destination, City, Tel, PostalCode, FinancialCode, DestCode FROM AccSellFactor WITH(NOLOCK) WHERE " &
                                                "PostalCode=@PostalCode GROUP BY MelliCode, Address, Destination, City, Tel, PostalCode, FinancialCode, DestCode " &
                                                " union " &
                                                " Select Count(*) as Num, MelliCode, Address, Destination, City, Tel, PostalCode, FinancialCode, DestCode FROM [" & LastYear.Replace("]", "]]") & "].[dbo].[AccSellFactor] WITH(NOLOCK) " &
                                                " WHERE PostalCode=@PostalCode GROUP BY MelliCode, Address, Destination, City, Tel, PostalCode, FinancialCode, DestCode " &
                                            " end " &
                                            "else " &
                                                " Select Count(*) as Num, MelliCode, Address, Destination, City, Tel, PostalCode, FinancialCode, DestCode FROM AccSellFactor WITH(NOLOCK) " &
                                                " WHERE PostalCode=@PostalCode GROUP BY MelliCode, Address, Destination, City, Tel, PostalCode, FinancialCode, DestCode "
                    ' @LastYear is used only by the EXISTS test; the table name itself is inlined
                    ' above.
                    myCmd.Parameters.AddWithValue("@LastYear", LastYear)
                Else
                    myCmd.CommandText = "Select Count(*) as Num, MelliCode, Address, Destination, City, Tel, PostalCode, FinancialCode, DestCode FROM AccSellFactor WITH(NOLOCK) " &
                                        " WHERE PostalCode=@PostalCode GROUP BY MelliCode, Address, Destination, City, Tel, PostalCode, FinancialCode, DestCode "
                End If
                ' A Nothing postal code is sent as an empty string, which matches rows whose
                ' PostalCode is empty.
                myCmd.Parameters.AddWithValue("@PostalCode", If(PostalCode, String.Empty))
                reader = myCmd.ExecuteReader()

                ' There is no ORDER BY, so which group counts as "first" depends on the order the
                ' server returns.
                If reader.Read Then
                    If reader(0) > 0 Then

                        ' Num is the row count of this group; it is shown in the dialog if more
                        ' groups follow.
                        Dim Num As Integer = CInt(reader(0))

                        ' The first row's values are assigned before checking for further rows, so
                        ' the single-match path can return them directly. Column 2 is Address, 4
                        ' City, 5 Tel, 1 MelliCode, 7 FinancialCode and 8 DestCode.
                        Address = CType(IIf(reader.IsDBNull(2), String.Empty, reader(2)).trim(), String)
                        Destination = CType(IIf(reader.IsDBNull(3), String.Empty, reader(3)).trim(), String)
                        ' A destination starting with "@ac" is resolved to an account title. The
                        ' text returned by ReversNumFromStandardText is split on ";", and elements
                        ' 1 to 4 go to FindAccListRow as Longs; element 0 is not used. If no row
                        ' is found, the text is kept unchanged. A non-numeric element makes
                        ' Long.Parse throw.
                        If Destination.StartsWith("@ac") Then
                            Dim res() = FenletorLib.Language.ReversNumFromStandardText(Destination).Split(";")
                            If res.Length >= 5 Then
                                Dim dR = SharedData.FindAccListRow(Long.Parse(res(1)), Long.Parse(res(2)), Long.Parse(res(3)), Long.Parse(res(4)), True, False)
                                If dR IsNot Nothing Then
                                    Destination = dR.Title
                                End If
                            End If
                        End If

                        City = CType(IIf(reader.IsDBNull(4), String.Empty, reader(4)).trim(), String)
                        Tel = CType(IIf(reader.IsDBNull(5), String.Empty, reader(5)).trim(), String)
                        CodeMelli = CType(IIf(reader.IsDBNull(1), String.Empty, reader(1)).trim(), String)
                        FinancialCode = CType(IIf(reader.IsDBNull(7), String.Empty, reader(7)).trim(), String)
                        DestCode = CType(IIf(reader.IsDBNull(8), String.Empty, reader(8)).trim(), String)

                        ' A second successful Read means at least two groups exist. The first row
                        ' is added to the dialog table before the loop adds the rest.
                        If reader.Read Then
                            Using frm As New SellFactorAddressSelect
                            ' Casting Num to Short throws OverflowException when a group has more
                            ' than 32767 rows.
                            frm.dsoTemp.FactorSelect.AddFactorSelectRow(CType(Num, Short), City, Destination, Address, Tel, CodeMelli, PostalCode, FinancialCode, DestCode)
                            Dim i As Integer = 1
                            Do
                                i += 1

                                ' The same "@ac" resolution is applied to each further row, so the
                                ' dialog lists titles instead of encoded text.
                                Dim tmpDest As String = CType(IIf(reader.IsDBNull(3), String.Empty, reader(3)).trim(), String)
                                If tmpDest.StartsWith("@ac") Then
                                    Dim res() = FenletorLib.Language.ReversNumFromStandardText(tmpDest).Split(";")
                                    If res.Length >= 5 Then
                                        Dim dR = SharedData.FindAccListRow(Long.Parse(res(1)), Long.Parse(res(2)), Long.Parse(res(3)), Long.Parse(res(4)), True, False)
                                        If dR IsNot Nothing Then
                                            tmpDest = dR.Title
                                        End If
                                    End If
                                End If

                                ' The arguments follow the same order as the first row: count,
                                ' City, destination, Address, Tel, MelliCode, PostalCode,
                                ' FinancialCode, DestCode. PostalCode comes from the method
                                ' argument, because every row matched it.
                                frm.dsoTemp.FactorSelect.AddFactorSelectRow(CType( _
                                    IIf(reader.IsDBNull(0), 0, reader(0)), Short), _
                                    CType(IIf(reader.IsDBNull(4), String.Empty, reader(4)).trim, String), _
                                    tmpDest, _
                                    CType(IIf(reader.IsDBNull(2), String.Empty, reader(2)).trim, String), _
                                    CType(IIf(reader.IsDBNull(5), String.Empty, reader(5)).trim, String), _
                                    CType(IIf(reader.IsDBNull(1), String.Empty, reader(1)).trim, String), PostalCode, _
                                    CType(IIf(reader.IsDBNull(7), String.Empty, reader(7)).trim, String), _
                                    CType(IIf(reader.IsDBNull(8), String.Empty, reader(8)).trim, String))
                            Loop While reader.Read
                            ' Any dialog result except Cancel counts as a selection, and the
                            ' outputs are read from the form's properties.
                            If frm.ShowDialog <> DialogResult.Cancel Then
                                Address = frm.Address
                                Destination = frm.Destination
                                City = frm.City
                                Tel = frm.Tel
                                CodeMelli = frm.CodeMelli
                                FinancialCode = frm.FinancialCode
                                DestCode = frm.DestCode
                                Return True
                            Else
                                Address = String.Empty
                                Destination = String.Empty
                                City = String.Empty
                                Tel = String.Empty
                                CodeMelli = String.Empty
                                FinancialCode = String.Empty
                                DestCode = String.Empty
                                Return False
                            End If
                            End Using
                        Else
                            ' Exactly one group was found: the first-row values are kept and
                            ' returned without a dialog.
                            Return True
                        End If
                    Else
                        Return True
                    End If
                Else
                    Return False
                End If
            Finally
                ' The reader is closed before CloseConn, because an open SqlDataReader blocks
                ' other commands on the same connection.
                If reader IsNot Nothing AndAlso Not reader.IsClosed Then reader.Close()
                CloseConn()
            End Try
        End Using
    End Function
    ''' <summary>
    ''' Derives the previous-year database the same way as FindByPostalCode, but filters on
    ''' Destination. Every match goes through the dialog, even a single row. Returns True after a
    ''' choice, and False with all outputs emptied when there is no match or the user cancels.
    ''' Column 3 of the result is MelliCode, selected a second time; it is passed as the dialog's
    ''' destination argument and returns through frm.Destination into MelliCode.
    ''' </summary>
    Public Function FindByDestinition(Destination As String, ByRef Address As String, ByRef City As String _
              , ByRef MelliCode As String, ByRef Tel As String, ByRef PostalCode As String, ByRef FinancialCode As String, ByRef DestCode As String) As Boolean
        Using myCmd As New SqlCommand(String.Empty, myConnection)
            myCmd.CommandTimeout = myCmd.Connection.ConnectionTimeout
            If OpenConn() Then myCmd.Transaction = LockTrans
            Try
                ' Same year-suffix parsing as in FindByPostalCode; for example, "Acc 1399" looks
                ' for "Acc 1398".
                Dim db() = SharedData.MainConnection.Database.Split(New Char() {" "c})
                Dim yr As Integer
                Dim BaseName As String
                If db.Length > 1 And IsNumeric(db(db.Length - 1)) Then
                    yr = Integer.Parse(db(db.Length - 1))
                    BaseName = String.Join(" ", db, 0, db.Length - 1)
                Else
                    yr = 1385
                    BaseName = SharedData.MainConnection.Database
                End If

                If SharedData.AppConfig.Company.SellFactor.OrderLoadPrevYear Then
                    Dim LastYear As String = BaseName & " " & (yr - 1)
                    myCmd.CommandText = "IF  EXISTS (SELECT name FROM sys.databases WHERE name =  @LastYear) " &
                                        "begin " &
                                            " Select Count(*) as Num, MelliCode, Address, MelliCode, City, Tel, PostalCode, FinancialCode, DestCode FROM AccSellFactor WITH(NOLOCK) WHERE " &
                                            "Destination=@Destination GROUP BY MelliCode, Address, MelliCode, City, Tel, PostalCode, FinancialCode, DestCode " &
                                            " union " &
                                            " Select Count(*) as Num, MelliCode, Address, MelliCode, City, Tel, PostalCode, FinancialCode, DestCode FROM [" & LastYear.Replace("]", "]]") & "].[dbo].[AccSellFactor] WITH(NOLOCK) " &
                                            " WHERE Destination = @Destination GROUP BY MelliCode, Address, MelliCode, City, Tel, PostalCode, FinancialCode, DestCode " &
                                        " end " &
                                        "else " &
                                            " Select Count(*) as Num, MelliCode, Address, MelliCode, City, Tel, PostalCode, FinancialCode, DestCode FROM AccSellFactor WITH(NOLOCK) " &
                                            " WHERE Destination=@Destination GROUP BY MelliCode, Address, MelliCode, City, Tel, PostalCode, FinancialCode, DestCode "
                    myCmd.Parameters.AddWithValue("@LastYear", LastYear)
                Else
                    myCmd.CommandText = "Select Count(*) as Num, MelliCode, Address, MelliCode, City, Tel, PostalCode, FinancialCode, DestCode FROM AccSellFactor WITH(NOLOCK) " &
                                        " WHERE Destination=@Destination GROUP BY MelliCode, Address, MelliCode, City, Tel, PostalCode, FinancialCode, DestCode "
                End If
                ' A Nothing destination is sent as an empty string.
                myCmd.Parameters.AddWithValue("@Destination", If(Destination, String.Empty))
                Dim reader As SqlDataReader = myCmd.ExecuteReader()

                Using frm As New SellFactorAddressSelect
                ' c counts the rows read, so the dialog is shown only when at least one match
                ' exists.
                Dim c As Integer = 0
                Do While reader.Read
                    c += 1
                    ' Unlike FindByPostalCode, PostalCode comes from column 6 of each row, because
                    ' the rows can differ in postal code.
                    frm.dsoTemp.FactorSelect.AddFactorSelectRow(CType( _
                        IIf(reader.IsDBNull(0), 0, reader(0)), Short), _
                        CType(IIf(reader.IsDBNull(4), String.Empty, reader(4)).trim, String), _
                        CType(IIf(reader.IsDBNull(3), String.Empty, reader(3)).trim, String), _
                        CType(IIf(reader.IsDBNull(2), String.Empty, reader(2)).trim, String), _
                        CType(IIf(reader.IsDBNull(5), String.Empty, reader(5)).trim, String), _
                        CType(IIf(reader.IsDBNull(1), String.Empty, reader(1)).trim, String), _
                        CType(IIf(reader.IsDBNull(6), String.Empty, reader(6)).trim, String), _
                        CType(IIf(reader.IsDBNull(7), String.Empty, reader(7)).trim, String), _
                        CType(IIf(reader.IsDBNull(8), String.Empty, reader(8)).trim, String))
                Loop
                ' With zero rows, all outputs are cleared and False is returned without showing
                ' the dialog.
                If c > 0 Then
                    If frm.ShowDialog <> DialogResult.Cancel Then
                        Address = frm.Address
                        MelliCode = frm.Destination
                        City = frm.City
                        Tel = frm.Tel
                        PostalCode = frm.PostalCode
                        FinancialCode = frm.FinancialCode
                        DestCode = frm.DestCode
                        reader.Close()
                        Return True
                    Else
                        Address = String.Empty
                        MelliCode = String.Empty
                        City = String.Empty
                        Tel = String.Empty
                        PostalCode = String.Empty
                        FinancialCode = String.Empty
                        DestCode = String.Empty
                        reader.Close()
                        Return False
                    End If
                Else
                    Address = String.Empty
                    MelliCode = String.Empty
                    City = String.Empty
                    Tel = String.Empty
                    PostalCode = String.Empty
                    FinancialCode = String.Empty
                    DestCode = String.Empty
                    reader.Close()
                    Return False
                End If
                End Using
            Finally
                CloseConn()
            End Try
        End Using
    End Function
    ''' <summary>
    ''' Returns True when any invoice for this buyer already carries BuyerRef. BuyerRef is passed as
    ''' a parameter, and the buyer's TotalID, ControlID, DetailID1 and DetailID2 are written into
    ''' the SQL as numbers. BuyerRow must not be Nothing, because its fields are read while the text
    ''' is built.
    ''' </summary>
    Public Function IsBuyerRefExists(BuyerRef As String, BuyerRow As dsAccounts.AccListRow) As Boolean
        Using myCmd As New SqlCommand(String.Empty, myConnection)
            myCmd.CommandTimeout = myCmd.Connection.ConnectionTimeout
            If OpenConn() Then myCmd.Transaction = LockTrans
            Try
                myCmd.CommandText = "Select top 1 BuyerRef FROM AccSellFactor WITH(NOLOCK) " &
                                    " WHERE BuyerRef=@BuyerRef and BuyerTotalID=" & BuyerRow.TotalID & " and BuyerControlID=" & BuyerRow.ControlID & " and " &
                                    "BuyerDetailID1=" & BuyerRow.DetailID1 & " and BuyerDetailID2=" & BuyerRow.DetailID2
                myCmd.Parameters.AddWithValue("@BuyerRef", If(BuyerRef, String.Empty))
                Dim dr = myCmd.ExecuteScalar
                ' ExecuteScalar returns Nothing when no row matches; both Nothing and DBNull are
                ' read as "not found".
                Return dr IsNot DBNull.Value And dr IsNot Nothing
            Finally
                CloseConn()
            End Try
        End Using
    End Function
    ''' <summary>
    ''' Returns True when any invoice's BTakhsis equals TakhsisID. A Nothing argument is sent as an
    ''' empty string and matches rows whose BTakhsis is empty.
    ''' </summary>
    Public Function IsTakhsisExists(TakhsisID As String) As Boolean
        Using myCmd As New SqlCommand(String.Empty, myConnection)
            myCmd.CommandTimeout = myCmd.Connection.ConnectionTimeout
            If OpenConn() Then myCmd.Transaction = LockTrans
            Try
                myCmd.CommandText = "Select top 1 BTakhsis FROM AccSellFactor WITH(NOLOCK) " &
                                    " where BTakhsis=@TakhsisID"
                myCmd.Parameters.AddWithValue("@TakhsisID", If(TakhsisID, String.Empty))
                Dim dr = myCmd.ExecuteScalar
                Return dr IsNot DBNull.Value And dr IsNot Nothing
            Finally
                CloseConn()
            End Try
        End Using
    End Function
#End Region


    ''' <summary>
    ''' Writes the pending changes in ds.AccSellFactor through the shared daSellFactor adapter. The
    ''' adapter is bound to this object's connection, and to LockTrans when OpenConn returns True.
    ''' In Finally it is handed back through the one-argument SetConnection. ContinueUpdateOnError
    ''' makes failing rows receive a RowError instead of stopping the batch, so callers should check
    ''' the table's errors afterwards.
    ''' </summary>
    Public Sub UpdateMain(ds As dsDoc)
        If OpenConn() Then Common.SetDataAdapterTransaction(SharedData.daSellFactor, LockTrans)
        SharedData.SetConnection(SharedData.daSellFactor, MyConnection)
        Try
            SharedData.daSellFactor.ContinueUpdateOnError = True
            SharedData.daSellFactor.Update(ds.AccSellFactor)
        Finally
            SharedData.SetConnection(SharedData.daSellFactor)
            CloseConn()
        End Try
    End Sub

    ''' <summary>
    ''' Returns the highest Number in the table, or 0 when the table is empty.
    ''' </summary>
    Public Function GetLastNumber() As Integer
        Using myCmd As New SqlCommand("SELECT Top 1 Number FROM AccSellFactor WITH(NOLOCK) ORDER BY Number DESC", myConnection)
            myCmd.CommandTimeout = myCmd.Connection.ConnectionTimeout
            If OpenConn() Then myCmd.Transaction = LockTrans
            Try
                Dim Res As Object = myCmd.ExecuteScalar()
                If Res Is Nothing OrElse Res Is DBNull.Value Then Return 0
                Return CInt(Res)
            Finally
                CloseConn()
            End Try
        End Using
    End Function
    ''' <summary>
    ''' Returns the highest Number among invoices with an OrderDate at or before midnight of the
    ''' given day, or 0 when there is none. The rows are ordered by Number, not by date, so the
    ''' result is the maximum Number in that date range.
    ''' </summary>
    Public Function GetLastNumber([Date] As Date) As Integer
        ' In a .NET format string, "/" is the culture's date separator, and the year follows the
        ' culture's calendar. The invariant culture is used, so the text has a "/" separator and
        ' a Gregorian year and matches SQL style 111 (yyyy/mm/dd). The date is compared at midnight, so orders later
        ' on that same day with a time part are left out. For example, 2020/05/01 compares against
        ' 2020-05-01 00:00.
        Using myCmd As New SqlCommand("SELECT Top 1 Number FROM AccSellFactor WITH(NOLOCK) where OrderDate <=  Convert(datetime,'" &
                                      [Date].ToString("yyyy/MM/dd", System.Globalization.CultureInfo.InvariantCulture) & "', 111) ORDER BY Number DESC", myConnection)
            myCmd.CommandTimeout = myCmd.Connection.ConnectionTimeout
            If OpenConn() Then myCmd.Transaction = LockTrans
            Try
                Dim Res As Object = myCmd.ExecuteScalar()
                If Res Is Nothing OrElse Res Is DBNull.Value Then Return 0
                Return CInt(Res)
            Finally
                CloseConn()
            End Try
        End Using
    End Function
    ''' <summary>
    ''' Returns the lowest Number among invoices dated from midnight of the given day onward, or 0
    ''' when there is none. Example: for 2020/05/01, a row at 2020-05-01 09:30 is included, while
    ''' GetLastNumber for the same day leaves it out.
    ''' </summary>
    Public Function GetFirstNumber([Date] As Date) As Integer
        Using mycmd As New SqlCommand("SELECT Top 1 Number FROM AccSellFactor WITH(NOLOCK) where OrderDate >=  Convert(datetime,'" _
                                      & [Date].ToString("yyyy/MM/dd", System.Globalization.CultureInfo.InvariantCulture) & "', 111) ORDER BY Number ASC", myConnection)
            mycmd.CommandTimeout = mycmd.Connection.ConnectionTimeout
            If OpenConn() Then mycmd.Transaction = LockTrans
            Try
                Dim Res = mycmd.ExecuteScalar()
                If Res Is Nothing OrElse Res Is DBNull.Value Then Return 0
                Return CInt(Res)
            Finally
                CloseConn()
            End Try
        End Using
    End Function
    ''' <summary>
    ''' Returns the lowest Number in the table, or 0 when the table is empty.
    ''' </summary>
    Public Function GetFirstNumber() As Integer
        Using myCmd As New SqlCommand("SELECT Top 1 Number FROM AccSellFactor WITH(NOLOCK) ORDER BY Number ASC", myConnection)
            myCmd.CommandTimeout = myCmd.Connection.ConnectionTimeout
            If OpenConn() Then myCmd.Transaction = LockTrans
            Try
                Dim Res As Object = myCmd.ExecuteScalar()
                If Res Is Nothing OrElse Res Is DBNull.Value Then Return 0
                Return CInt(Res)
            Finally
                CloseConn()
            End Try
        End Using
    End Function

    ''' <summary>
    ''' Returns the earliest OrderDate. When the table is empty the current local time is returned,
    ''' so callers cannot tell an empty table from a real date. SQL Server sorts NULLs first in
    ''' ascending order, so a single NULL OrderDate also yields Now.
    ''' </summary>
    Public Function GetFirstOrderDate() As Date
        Using myCmd As New SqlCommand("SELECT Top 1 OrderDate FROM AccSellFactor WITH(NOLOCK) ORDER BY OrderDate ASC", myConnection)
            myCmd.CommandTimeout = myCmd.Connection.ConnectionTimeout
            If OpenConn() Then myCmd.Transaction = LockTrans
            Try
                Dim Res = myCmd.ExecuteScalar()
                If Res Is Nothing OrElse Res Is DBNull.Value Then Return Now
                Return CDate(Res)
            Finally
                CloseConn()
            End Try
        End Using
    End Function
    ''' <summary>
    ''' Returns the latest OrderDate, or Now when there are no rows. In descending order NULLs come
    ''' last, so DBNull occurs only when every OrderDate is NULL.
    ''' </summary>
    Public Function GetLastOrderDate() As Date
        Using myCmd As New SqlCommand("SELECT Top 1 OrderDate FROM AccSellFactor WITH(NOLOCK) ORDER BY OrderDate DESC", myConnection)
            myCmd.CommandTimeout = myCmd.Connection.ConnectionTimeout
            If OpenConn() Then myCmd.Transaction = LockTrans
            Try
                Dim Res = myCmd.ExecuteScalar()
                If Res Is Nothing OrElse Res Is DBNull.Value Then Return Now
                Return CDate(Res)
            Finally
                CloseConn()
            End Try
        End Using
    End Function
    ''' <summary>
    ''' Returns the earliest InsertDate. An empty table or a NULL that sorts first gives Now, as in
    ''' GetFirstOrderDate.
    ''' </summary>
    Public Function GetFirstOrderInsertDate() As Date
        Using myCmd As New SqlCommand("SELECT Top 1 InsertDate FROM AccSellFactor WITH(NOLOCK) ORDER BY InsertDate ASC", myConnection)
            myCmd.CommandTimeout = myCmd.Connection.ConnectionTimeout
            If OpenConn() Then myCmd.Transaction = LockTrans
            Try
                Dim Res = myCmd.ExecuteScalar()
                If Res Is Nothing OrElse Res Is DBNull.Value Then Return Now
                Return CDate(Res)
            Finally
                CloseConn()
            End Try
        End Using
    End Function
    ''' <summary>
    ''' Returns the latest InsertDate, or Now when there are no rows or every value is NULL.
    ''' </summary>
    Public Function GetLastOrderInsertDate() As Date
        Using myCmd As New SqlCommand("SELECT Top 1 InsertDate FROM AccSellFactor WITH(NOLOCK) ORDER BY InsertDate DESC", myConnection)
            myCmd.CommandTimeout = myCmd.Connection.ConnectionTimeout
            If OpenConn() Then myCmd.Transaction = LockTrans
            Try
                Dim Res = myCmd.ExecuteScalar()
                If Res Is Nothing OrElse Res Is DBNull.Value Then Return Now
                Return CDate(Res)
            Finally
                CloseConn()
            End Try
        End Using
    End Function
    ''' <summary>
    ''' Reads the earliest [Date] from AccSellFactorTrucks rather than AccSellFactor. An empty
    ''' table, or a NULL that sorts first, gives Now.
    ''' </summary>
    Public Function GetFirstTrucksDate() As Date
        Using myCmd As New SqlCommand("SELECT Top 1 [Date] FROM AccSellFactorTrucks WITH(NOLOCK) ORDER BY [Date] ASC", myConnection)
            myCmd.CommandTimeout = myCmd.Connection.ConnectionTimeout
            If OpenConn() Then myCmd.Transaction = LockTrans
            Try
                Dim Res = myCmd.ExecuteScalar()
                If Res Is Nothing OrElse Res Is DBNull.Value Then Return Now
                Return CDate(Res)
            Finally
                CloseConn()
            End Try
        End Using
    End Function


End Class
