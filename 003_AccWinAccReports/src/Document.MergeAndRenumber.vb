' Merges, renumbers and cross-references accounting documents, mostly through stored procedures or
' inline SQL. The shared routines open SharedData.MainConnection only if it is closed, and close
' it again only in that case, so a caller that already holds it open keeps it open. GetItemIDs
' instead uses the instance connection through OpenConn and CloseConn, and joins LockTrans when
' OpenConn reports it. GetIDRange only processes strings: it cuts the longest run of consecutive
' IDs out of a comma-separated list. The table-wide FillOtherArticle calls the per-item overload
' once for each row and then appends what it collected.
Imports AccWin.AccTools
Imports AccWinData.dsReports
Imports FenletorLib
Imports System.Data.SqlClient

Partial Public Class Document
    Implements IDisposable

    ''' <summary>
    ''' Runs CombineDocsByDate for the date range and returns its scalar as an Integer. A failure is
    ''' reported and shown instead of thrown, and the method then logs END and returns 0. A
    ''' successful call returns from inside the Try, so the END log is written only after a failure.
    ''' </summary>
    Public Shared Function CombineDocs(DateInto As Date, DateUntil As Date) As Integer
        SecLog.SaveLog("Document Shared CombineDocs DateInto " & DateInto.ToString("yyyy/MM/dd") & " DateUntil " & DateUntil.ToString("yyyy/MM/dd"), SecLog.JournalSectioID.None, SecLog.JournalType.None)
        Using cmd As New SqlCommand("CombineDocsByDate", SharedData.MainConnection)
            ' Records whether this call opened the connection, so the Finally block closes only a
            ' connection it opened itself.
            Dim opened As Boolean = False
            If SharedData.MainConnection.State = ConnectionState.Closed Then
                SharedData.MainConnection.Open()
                opened = True
            End If
            Try
                cmd.CommandType = CommandType.StoredProcedure
                cmd.CommandTimeout = SharedData.MainConnection.ConnectionTimeout
                cmd.Parameters.Add("@DateInto", SqlDbType.DateTime)
                cmd.Parameters("@DateInto").Value = DateInto
                cmd.Parameters.Add("@DateUntil", SqlDbType.DateTime)
                cmd.Parameters("@DateUntil").Value = DateUntil
                Return CInt(cmd.ExecuteScalar())
            Catch ex As Exception
                Common.ReportErrors(ex, "", True)
                azExceptionShow.Show(ex, "ترکیب اسناد", ex.Message)
            Finally
                If opened Then
                    SharedData.MainConnection.Close()
                End If
            End Try
        End Using
        SecLog.SaveLog("Document Shared CombineDocs END DateInto " & DateInto.ToString("yyyy/MM/dd") & " DateUntil " & DateUntil.ToString("yyyy/MM/dd"), SecLog.JournalSectioID.None, SecLog.JournalType.None)
        Return 0
    End Function

    ''' <summary>
    ''' Runs MoveDocItems with the ID list, relation ID and target header, and returns the raw
    ''' scalar object. There is no Catch, so database errors reach the caller. DocIDs is passed
    ''' ByRef but is not modified here.
    ''' </summary>
    Public Shared Function MoveDocItems(ByRef DocIDs As String, MaxRelationID As Integer, IDTo As Long) As Object
        SecLog.SaveLog("Document Shared MoveDocItems IDs " & DocIDs & " Into DocID " & CStr(IDTo), SecLog.JournalSectioID.None, SecLog.JournalType.None)
        Using cmd As New SqlCommand("MoveDocItems", SharedData.MainConnection)
            Dim opened As Boolean = False
            If SharedData.MainConnection.State = ConnectionState.Closed Then
                SharedData.MainConnection.Open()
                opened = True
            End If
            Try
                cmd.CommandType = CommandType.StoredProcedure
                cmd.Parameters.Add("@DocIDs", SqlDbType.VarChar)
                cmd.Parameters("@DocIDs").Value = DocIDs
                cmd.Parameters.Add("@MaxRelationID", SqlDbType.Int)
                cmd.Parameters("@MaxRelationID").Value = MaxRelationID
                cmd.Parameters.Add("@IDTo", SqlDbType.BigInt)
                cmd.Parameters("@IDTo").Value = IDTo
                Return cmd.ExecuteScalar()
            Finally
                If opened Then
                    SharedData.MainConnection.Close()
                End If
            End Try
        End Using
    End Function

    ''' <summary>
    ''' Finds the longest run of consecutive IDs, for example 100,101,...,130 inside
    ''' "7,100,101,...,130,140". It stores the run's ends in IDFrom and IDTo and removes
    ''' "100,101,...,130," from IDs. It returns False without changing anything if IDs is under 500
    ''' characters. It also returns False if any part is not a number, or if no run spans more than
    ''' 20 (at least 22 IDs).
    ''' </summary>
    Public Shared Function GetIDRange(ByRef IDs As String, ByRef IDFrom As Long, ByRef IDTo As Long) As Boolean
        Dim bestFrom, bestTo As Long
        If IDs.Length < 500 Then
            Return False
        End If
        IDFrom = 0
        IDTo = 0
        Dim parts() As String = IDs.Split(","c)
        Dim id As Long
        Dim maxLength As Integer = 0
        Dim removeText As String
        For Each part As String In parts
            If Not Long.TryParse(part, id) Then
                Return False
            End If
            ' An IDFrom of 0 means no run has started yet, and an IDTo of 0 means the current run
            ' holds a single ID.
            If IDFrom = 0 Then
                IDFrom = id
            ElseIf IDTo = 0 Then
                If IDFrom + 1 = id Then
                    IDTo = id
                Else
                    IDFrom = id
                End If
            ElseIf IDTo + 1 = id Then
                IDTo = id
            Else
                ' A run is compared only when a break ends it, so a run still open when the list
                ' ends is not considered here.
                If maxLength < IDTo - IDFrom Then
                    bestFrom = IDFrom
                    bestTo = IDTo
                    maxLength = CInt(IDTo - IDFrom)
                End If
                IDFrom = id
                IDTo = 0
            End If
        Next
        removeText = String.Empty
        If maxLength > 20 Then
            IDFrom = bestFrom
            IDTo = bestTo
            ' Rebuilds the run's text with a trailing comma for each ID, so the Replace removes
            ' the IDs along with their separators.
            For value As Long = IDFrom To IDTo
                removeText = removeText & value.ToString() & ","
            Next
        Else
            IDFrom = 0
            IDTo = 0
            Return False
        End If
        If removeText <> String.Empty Then
            IDs = IDs.Replace(removeText, "")
        End If
        Return True
    End Function

    ''' <summary>
    ''' Returns the IDs of AccDocItem rows for one header and relation as a comma-separated string,
    ''' built in SQL by COALESCE concatenation. It returns "-1" when either argument is not positive
    ''' or no rows match.
    ''' </summary>
    Friend Function GetItemIDs(headerID As Long, relationID As Integer) As String
        If headerID <= 0 OrElse relationID <= 0 Then
            Return "-1"
        End If
        Using cmd As New SqlCommand("Declare @listStr VARCHAR(MAX)" & vbCrLf & "Select @listStr = COALESCE(@listStr+',' ,'') + LTRIM(Str(ID)) FROM AccDocItem with(nolock) where Headerid=@HeaderID And relationid=@RelationID" & vbCrLf & "Select @listStr", myConnection)
            cmd.Parameters.Add("@HeaderID", SqlDbType.BigInt).Value = headerID
            cmd.Parameters.Add("@RelationID", SqlDbType.Int).Value = relationID
            cmd.CommandTimeout = cmd.Connection.ConnectionTimeout
            If OpenConn() Then
                cmd.Transaction = LockTrans
            End If
            Try
                Dim value As Object = cmd.ExecuteScalar()
                If value Is Nothing OrElse value Is DBNull.Value Then
                    Return "-1"
                End If
                Return CStr(value)
            Finally
                CloseConn()
            End Try
        End Using
    End Function

    ''' <summary>
    ''' Runs FillOtherArticle for one document item and appends the returned rows to dt. The rows
    ''' are loaded into a separate table first, so LoadOption.OverwriteChanges cannot overwrite rows
    ''' already in dt, and ImportRow then adds copies.
    ''' </summary>
    Friend Sub FillOtherArticle(DocItemID As Long, dt As AccDocumentGoodsDataTable)
        Using cmd As New SqlCommand("FillOtherArticle", SharedData.MainConnection)
            Dim opened As Boolean = False
            If SharedData.MainConnection.State = ConnectionState.Closed Then
                SharedData.MainConnection.Open()
                opened = True
            End If
            Try
                cmd.CommandType = CommandType.StoredProcedure
                cmd.Parameters.Add("@BaseID", SqlDbType.BigInt)
                cmd.Parameters("@BaseID").Value = DocItemID
                Using table As New AccDocumentGoodsDataTable()
                    table.Load(cmd.ExecuteReader(), LoadOption.OverwriteChanges)
                    For Each row As AccDocumentGoodsRow In table
                        dt.ImportRow(row)
                    Next
                End Using
            Finally
                If opened Then
                    SharedData.MainConnection.Close()
                End If
            End Try
        End Using
    End Sub

    ''' <summary>
    ''' Finds the opposite-side rows for every row in dt and appends them to dt, then returns how
    ''' many it found. A row whose lookup adds nothing is coloured orange and counted. For example,
    ''' if 1 of 3 rows finds nothing, the message reports 1.
    ''' </summary>
    Friend Function FillOtherArticle(dt As AccDocumentGoodsDataTable) As Integer
        Dim notFound As Integer = 0
        WaitMessage.Show("در حال جستجوی بندهای مقابل", "")
        Using others As New AccDocumentGoodsDataTable()
            For Each row As AccDocumentGoodsRow In dt
                Dim countBefore As Integer = others.Rows.Count
                FillOtherArticle(row.ItemID, others)
                ' An unchanged count means the procedure returned no rows for this item.
                If countBefore = others.Rows.Count Then
                    notFound += 1
                    row.BackColor = Color.Orange.ToArgb()
                End If
            Next
            WaitMessage.Hide()
            If notFound > 0 Then
                AzMsgBox.Show("بند مقابل «" & CStr(notFound) & "» ردیف یافت نشد که با رنگ زمینه نارنجی مشخص شده" & ChrW(&H200C) & "اند.")
            End If
            WaitMessage.Show("در حال نمایش اطلاعات", "")
            ' The found rows are imported only after the first loop ends, because adding rows to
            ' dt while a For Each runs over it would break that enumeration.
            For Each row As AccDocumentGoodsRow In others
                dt.ImportRow(row)
            Next
            WaitMessage.Hide()
            Return others.Count
        End Using
    End Function

    ''' <summary>
    ''' Adds NumInc to the Number of every header whose Number is at least NumStart, and optionally
    ''' sets UserNumber to the same new value. In the SQL, the right-hand sides read the original
    ''' Number, so UserNumber equals the updated Number. It returns the affected-row count divided
    ''' by two with banker's rounding: 5 gives 2 and 7 gives 4.
    ''' </summary>
    Public Shared Function IncreaseDocNumbers(NumStart As Decimal, NumInc As Decimal, UserNumerAsNumber As Boolean) As Integer
        SecLog.SaveLog("Document IncreaseDocNumbers", SecLog.JournalSectioID.None, SecLog.JournalType.None)
        Using cmd As New SqlCommand("", SharedData.MainConnection)
            If UserNumerAsNumber Then
                cmd.CommandText = "update AccDocHeader set Number=Number+@NumInc, UserNumber=Number+@NumInc where Number >= @NumStart"
            Else
                cmd.CommandText = "update AccDocHeader set Number=Number+@NumInc where Number >= @NumStart"
            End If
            cmd.Parameters.AddWithValue("@NumInc", NumInc)
            cmd.Parameters.AddWithValue("@NumStart", NumStart)
            Dim opened As Boolean = False
            cmd.CommandTimeout = cmd.Connection.ConnectionTimeout
            If SharedData.MainConnection.State = ConnectionState.Closed Then
                SharedData.MainConnection.Open()
                opened = True
            End If
            Try
                Dim result As Object = cmd.ExecuteNonQuery()
                If result Is Nothing OrElse result Is DBNull.Value Then
                    Return 0
                End If
                Return CInt(CInt(result) / 2)
            Finally
                If opened Then
                    SharedData.MainConnection.Close()
                End If
            End Try
        End Using
    End Function

    ''' <summary>
    ''' The member values are implicit, from 0 for None to 21 for SellFactorMain, so inserting or
    ''' reordering members changes the numbers of all later members.
    ''' </summary>
    Public Enum RelatedObjectType
        None 'هیچ
        SellFactor 'فاکتور فروش
        SellFactorTrucks 'فاکتور ماشیتی
        ChequeIn 'چک دریافتی
        ChequeInCash 'نقد و چک دریافتی
        ChequeInReturn 'برگشت چک دریافتی
        ChequeOut 'چک پرداختی
        ChequeOutCash 'نقد و چک پرداختی
        ChequeOutReturn 'برگشت چک پرداختی
        Warehouse 'حواله انبار
        WarehouseBreif 'حواله خلاصه
        ChequeFree 'چک متفرقه
        Factor 'فاکتور خرید
        FactorBreif 'فاکتور خلاصه
        POS 'خرید شبکه ای
        POSDetail 'خرید شبکه ای
        WarehouseTakhfif 'تخفیف فروش
        WarehouseHaml 'هزینه های حمل فروش
        Chikcen 'جوجه کشی
        Cash 'فروش مشتریان
        Paya 'پایا
        SellFactorMain 'فاکتور فروش بدون تجزیه
    End Enum


End Class
