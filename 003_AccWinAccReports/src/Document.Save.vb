' Saves an accounting document dataset to the database inside one transaction and offers small
' lookups of stored documents by number. Save standardizes edited text, opens or reuses the shared
' connection and LockTrans transaction, and refuses to save when any header is locked. It
' renumbers new headers whose numbers already exist, then pushes each table through its data
' adapter in an order that depends on whether the save is a deletion. It commits and releases the
' transaction only when the caller asks to unlock and the transaction belongs to this object. The
' lookup functions run single queries on the same connection, joining LockTrans whenever OpenConn
' reports true.
Imports AccWin.AccTools
Imports AccWin.AccData
Imports AccWin.AccTools.SharedData
Imports System.Data.SqlClient
Imports AccWinData
Imports Tools
Imports AccWin.AccTools.Common
Imports FenletorLib

Partial Public Class Document

    Implements IDisposable

#Region "Methods"

#Region "Save"

    Public Function Save(ds As dsDoc,
                         Deleted As Boolean,
                         UnLock As Boolean,
                         UseWarehouse As Boolean,
                         Optional CheckLock As Boolean = True) As Boolean
        SecLog.SaveLog("Document Save Deleted=" & Deleted.ToString & " UnLock=" & UnLock)
        ' An empty header table ends the save before any connection or transaction is touched.
        If ds.AccDocHeader.Count <= 0 Then Return False

        ' Only Added and Modified rows are standardized here. Unchanged rows keep their stored
        ' text and stay Unchanged, and deleted rows are skipped.
        If AccToolsSettings.StandardizeText Then
            SecLog.SaveLog("Document Save StandardizeText")
            For Each dr As dsDoc.AccDocItemRow In ds.AccDocItem
                If dr.RowState = DataRowState.Added OrElse dr.RowState = DataRowState.Modified Then
                    dr.Description = Language.StandardText(dr.Description, False, SharedData.AppConfig.Global.ChangeDigitShapes)
                End If
            Next
            For Each dr As dsDoc.AccDocHeaderRow In ds.AccDocHeader
                If dr.RowState = DataRowState.Added OrElse dr.RowState = DataRowState.Modified Then
                    dr.Description = Language.StandardText(dr.Description, False, SharedData.AppConfig.Global.ChangeDigitShapes)
                End If
            Next
            For Each dr As dsDoc.AccDocAttachRow In ds.AccDocAttach
                If dr.RowState = DataRowState.Added OrElse dr.RowState = DataRowState.Modified Then
                    dr.Description = Language.StandardText(dr.Description, False, SharedData.AppConfig.Global.ChangeDigitShapes)
                End If
            Next
            For Each dr As dsDoc.AccSelAndBuyForm1Row In ds.AccSelAndBuyForm1
                If dr.RowState = DataRowState.Added OrElse dr.RowState = DataRowState.Modified Then
                    dr.Description = Language.StandardText(dr.Description, False, SharedData.AppConfig.Global.ChangeDigitShapes)
                    ' Sale and purchase rows also have their truck number standardized, not just
                    ' their description.
                    dr.TruckNo = Language.StandardText(dr.TruckNo, False, SharedData.AppConfig.Global.ChangeDigitShapes)
                End If
            Next

            ' Warehouse rows are only standardized when the warehouse tables take part in this
            ' save.
            If UseWarehouse Then
                For Each dr As dsDoc.AccWarehouseRow In ds.AccWarehouse
                    If dr.RowState = DataRowState.Added OrElse dr.RowState = DataRowState.Modified Then
                        dr.Description = Language.StandardText(dr.Description, False, SharedData.AppConfig.Global.ChangeDigitShapes)
                    End If
                Next
            End If

            For Each dr As dsDoc.AccSellFactorRow In ds.AccSellFactor
                If dr.RowState = DataRowState.Added OrElse dr.RowState = DataRowState.Modified Then
                    dr.Description = Language.StandardText(dr.Description, False, SharedData.AppConfig.Global.ChangeDigitShapes)
                End If
            Next
            For Each dr As dsDoc.AccChequeInRow In ds.AccChequeIn
                If dr.RowState = DataRowState.Added OrElse dr.RowState = DataRowState.Modified Then
                    dr.Description = Language.StandardText(dr.Description, False, SharedData.AppConfig.Global.ChangeDigitShapes)
                End If
            Next
            For Each dr As dsDoc.AccChequeOutRow In ds.AccChequeOut
                If dr.RowState = DataRowState.Added OrElse dr.RowState = DataRowState.Modified Then
                    dr.Description = Language.StandardText(dr.Description, False, SharedData.AppConfig.Global.ChangeDigitShapes)
                End If
            Next
        End If

        ' With no transaction pending, a fresh ReadCommitted transaction is started; the
        ' connection is closed first because opening an already open SqlConnection throws.
        If LockTrans Is Nothing Then
            If myConnection.State = ConnectionState.Open Then myConnection.Close()
            myConnection.Open()
            LockTrans = myConnection.BeginTransaction(IsolationLevel.ReadCommitted)

        Else
            ' An existing transaction is reused, so its connection must still be open; otherwise
            ' the save stops and returns False.
            If myConnection.State <> ConnectionState.Open Then
                AzMsgBox.Show("ارتباط با بانک اطلاعاتی وجود ندارد", "خطای داخلی")
                Return False

            End If
        End If

        ' The lock check runs only when the caller will release the document and has not turned
        ' the check off.
        If UnLock AndAlso CheckLock Then
            Dim LockedList As String = ""
            Dim LockedList2 As String = ""
            Dim LockedListCount As Integer = 0

            For Each dr As dsDoc.AccDocHeaderRow In ds.AccDocHeader
                If IsLockedID(dr.ID) Then
                    LockedListCount += 1
                    LockedList += dr.Number & "</B></RED> و <RED><B>"
                    LockedList2 += dr.Number & " و "
                End If
            Next
            If LockedListCount > 0 Then
                ' Removes the trailing separator but keeps its closing tags. The 21-character
                ' separator minus 11 leaves the closing tags, so for documents 5 and 7 the text
                ' ends with the number 7 still closed.
                LockedList = LockedList.Substring(0, LockedList.Length - 11)
                ' The plain list only drops its 3-character separator, so it reads 5 and 7 with
                ' nothing trailing.
                LockedList2 = LockedList2.Substring(0, LockedList2.Length - 3)

                ' One locked document gets the singular message, more than one gets the plural
                ' wording.
                If (LockedListCount > 1) Then
                    LockedList = "اشخاص دیگری در حال اصلاح اسناد <RED><B>" & LockedList & " هستند." & vbCrLf & vbCrLf & " برای ذخیره باید اسناد " & LockedList2 & " آزاد شوند."
                Else
                    LockedList = "شخـص دیگری در حال اصلاح سند <RED><B>" & LockedList & " است." & vbCrLf & vbCrLf & "برای ذخیره باید سند " & LockedList2 & " آزاد شود."

                End If
                AzMsgBox.Show(LockedList)
                Return False

            End If
        End If

        ' Every adapter is pointed at the connection that holds LockTrans, so all updates below
        ' run on it.
        SharedData.SetConnection(daDocHeader, myConnection)
        SharedData.SetConnection(daDocItem, myConnection)
        SharedData.SetConnection(daSellFactor, myConnection)
        SharedData.SetConnection(daSellFactorTrucks, myConnection)

        SharedData.SetConnection(daChequeIn, myConnection)
        SharedData.SetConnection(daChequeInCredit, myConnection)
        SharedData.SetConnection(daChequeInOwner, myConnection)
        SharedData.SetConnection(daChequeOut, myConnection)
        SharedData.SetConnection(daChequeOutDebit, myConnection)
        SharedData.SetConnection(daChequeOutItemInfo, myConnection)

        SharedData.SetConnection(daPayedFor, myConnection)

        If UseWarehouse Then
            SharedData.SetConnection(daWarehouse, myConnection)
            SharedData.SetConnection(daWarehouseDetails, myConnection)
        End If
        SharedData.SetConnection(daWarehouseInfo, myConnection)

        SharedData.SetConnection(daDocAttach, myConnection)
        SharedData.SetConnection(daSelAndBuyForm1, myConnection)

        SharedData.SetConnection(daChequeFree, myConnection)

        ' Each adapter also gets LockTrans; SqlClient rejects commands on a connection with a
        ' pending transaction unless they carry it, and sharing it lets a failure leave nothing
        ' committed.
        Common.SetDataAdapterTransaction(daDocHeader, LockTrans)
        Common.SetDataAdapterTransaction(daDocItem, LockTrans)
        Common.SetDataAdapterTransaction(daSellFactor, LockTrans)
        Common.SetDataAdapterTransaction(daSellFactorTrucks, LockTrans)

        Common.SetDataAdapterTransaction(daChequeIn, LockTrans)
        Common.SetDataAdapterTransaction(daChequeInCredit, LockTrans)
        Common.SetDataAdapterTransaction(daChequeInOwner, LockTrans)
        Common.SetDataAdapterTransaction(daChequeOut, LockTrans)
        Common.SetDataAdapterTransaction(daChequeOutDebit, LockTrans)
        Common.SetDataAdapterTransaction(daChequeOutItemInfo, LockTrans)

        Common.SetDataAdapterTransaction(daPayedFor, LockTrans)

        If UseWarehouse Then
            Common.SetDataAdapterTransaction(daWarehouse, LockTrans)
            Common.SetDataAdapterTransaction(daWarehouseDetails, LockTrans)
        End If
        Common.SetDataAdapterTransaction(daWarehouseInfo, LockTrans)
        Common.SetDataAdapterTransaction(daDocAttach, LockTrans)
        Common.SetDataAdapterTransaction(daSelAndBuyForm1, LockTrans)


        Common.SetDataAdapterTransaction(daChequeFree, LockTrans)

        Dim NewNumber As Long = -1
        Dim OldNumber As Long = 0
        Dim DupCount As Integer = 0
        ' The highest number is read once, and duplicates are given numbers counted up from it.
        Dim LastNumber = GetLastNumber()


        ' Renumbering applies only to saves that are not deletions, and only to headers in the
        ' Added state.
        If Not Deleted Then
            For i As Integer = 0 To ds.AccDocHeader.Count - 1

                If ds.AccDocHeader(i).RowState = DataRowState.Added AndAlso i < ds.AccDocHeader.Count AndAlso ds.AccDocHeader(i).RowState = DataRowState.Added Then
                    OldNumber = ds.AccDocHeader(i).Number
                    ' The number counts as taken when GetIDByNumber returns a positive ID.
                    ' Example: last number 50 and two new headers both clash, so the first becomes
                    ' 51 and the second 52.
                    If GetIDByNumber(OldNumber) > 0 Then
                        DupCount += 1
                        NewNumber = LastNumber + DupCount


                        ' When another header in this dataset already uses the new number, every
                        ' header numbered at or above it is moved up by one, so 51 and 52 become
                        ' 52 and 53 before the clashing row takes 51.
                        If ds.AccDocHeader.Select("Number=" & NewNumber).Length >= 1 Then
                            For Each mdr As dsDoc.AccDocHeaderRow In ds.AccDocHeader.Select("Number>=" & NewNumber)
                                mdr.Number += 1
                            Next
                        End If
                        ds.AccDocHeader(i).Number = NewNumber

                    End If
                End If
            Next

        End If

        Try

            ' A wait message is shown for documents with more than 200 items; Finally hides it in
            ' every case.
            If ds.AccDocItem.Count > 200 Then WaitMessage.Show("در حال ذخیره سند", "")

            SecLog.SaveLog("Document Save Try Start")
            ' For deletions the child tables are written first and the header last, the reverse of
            ' the insert path below.
            If Deleted Then
                daChequeOutDebit.Update(ds.AccChequeOutDebit)
                daChequeOutItemInfo.Update(ds.AccChequeOutItemInfo)
                daChequeOut.Update(ds.AccChequeOut)

                daChequeInOwner.Update(ds.AccChequeInOwner)
                daChequeInCredit.Update(ds.AccChequeInCredit)
                daChequeIn.Update(ds.AccChequeIn)

                ' The view tables are not sent through an adapter; AcceptChanges clears their
                ' pending changes alongside the real table.
                ds.AccSellFactorTrucksView.AcceptChanges()
                daSellFactorTrucks.Update(ds.AccSellFactorTrucks)
                daSellFactor.Update(ds.AccSellFactor)

                daPayedFor.Update(ds.AccPaiedFor)
                If UseWarehouse Then
                    ds.ViwAccWarehouseDetails.AcceptChanges()
                    daWarehouseDetails.Update(ds.AccWarehouseDetails)
                    daWarehouse.Update(ds.AccWarehouse)
                End If

                daSelAndBuyForm1.Update(ds.AccSelAndBuyForm1)
                daChequeFree.Update(ds.AccChequeFree)
                daDocAttach.Update(ds.AccDocAttach)
                daDocItem.Update(ds.AccDocItem)
                daDocHeader.Update(ds.AccDocHeader)
            Else
                ' For inserts and edits the header is written first, then the tables that hang off
                ' it.
                daDocHeader.Update(ds.AccDocHeader)
                daDocItem.Update(ds.AccDocItem)
                daDocAttach.Update(ds.AccDocAttach)
                daChequeFree.Update(ds.AccChequeFree)
                daSelAndBuyForm1.Update(ds.AccSelAndBuyForm1)
                If UseWarehouse Then
                    daWarehouse.Update(ds.AccWarehouse)
                    daWarehouseDetails.Update(ds.AccWarehouseDetails)
                    ds.ViwAccWarehouseDetails.AcceptChanges()
                End If

                daSellFactor.Update(ds.AccSellFactor)
                daSellFactorTrucks.Update(ds.AccSellFactorTrucks)
                ds.AccSellFactorTrucksView.AcceptChanges()
                daChequeIn.Update(ds.AccChequeIn)
                daChequeInCredit.Update(ds.AccChequeInCredit)
                daChequeInOwner.Update(ds.AccChequeInOwner)
                daChequeOut.Update(ds.AccChequeOut)
                daChequeOutItemInfo.Update(ds.AccChequeOutItemInfo)
                daChequeOutDebit.Update(ds.AccChequeOutDebit)
                daPayedFor.Update(ds.AccPaiedFor)
            End If

            ' Runs after every adapter has written its rows and before the commit, so it stays
            ' inside the same transaction.
            UpdateRelationTableIDs(ds)

            SecLog.SaveLog("Document Save Saved")
            ' The commit only happens when unlocking and TransIsMyOwn is true; otherwise LockTrans
            ' stays open for the caller to finish.
            If UnLock AndAlso TransIsMyOwn Then
                LockTrans.Commit()
                SecLog.SaveLog("Document Save Commited")
            End If

            ' Renumbering is reported only after the rows are written: one message names the old
            ' and new number, several report only the count.
            If Not Deleted AndAlso DupCount > 0 Then
                If DupCount = 1 Then
                    SecLog.SaveLog("Document Save Duplicate number msg NewNumber=" & NewNumber)
                    AzMsgBox.Show("سند شماره " & OldNumber & " قبلاً ذخیره شده بود." & vbCrLf & vbCrLf & " سند جدید شما با شماره «" & NewNumber & "» ذخیره گردید.", "شماره تکراری", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Else
                    SecLog.SaveLog("Document Save Duplicate number msg NewNumberCount=" & DupCount)
                    AzMsgBox.Show("تعداد «" & DupCount & "» سند دارای شماره تکراری بودند، برای آن" & ChrW(&H200C) & "ها شماره جدید اختصاص یافت", "شماره تکراری", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If

            End If

            Return True

        Catch expd As SqlException When expd.Number = -2
            SecLog.SaveLog("Document Save SqlException NewNumber=" & NewNumber)
            ReportErrors(expd, "", True)
            azExceptionShow.Show(expd, "خطا در ذخیره سند", "")
            Return False
        Catch ex As Exception
            SecLog.SaveLog("Document Save Exception " & NewNumber)
            azExceptionShow.Show(ex, "خطای ذخیره", "")
            ReportErrors(ex, "", True)
            Return False
        Finally
            WaitMessage.Hide()
            ' The transaction is disposed and the connection closed under the same condition as
            ' the commit, so after a failure an owned transaction is disposed without being
            ' committed.
            If LockTrans IsNot Nothing Then
                If UnLock AndAlso TransIsMyOwn Then
                    LockTrans.Dispose()
                    LockTrans = Nothing
                    myConnection.Close()
                End If
            End If

            ' Each adapter bound at the start is reset with the one-argument SetConnection
            ' overload, so the warehouse adapters follow the same UseWarehouse condition.
            SharedData.SetConnection(daDocItem)
            SharedData.SetConnection(daDocHeader)
            SharedData.SetConnection(daSellFactor)
            SharedData.SetConnection(daSellFactorTrucks)

            SharedData.SetConnection(daChequeIn)
            SharedData.SetConnection(daChequeInCredit)
            SharedData.SetConnection(daChequeInOwner)
            SharedData.SetConnection(daChequeOut)
            SharedData.SetConnection(daChequeOutDebit)
            SharedData.SetConnection(daChequeOutItemInfo)

            If UseWarehouse Then
                SharedData.SetConnection(daWarehouse)
                SharedData.SetConnection(daWarehouseDetails)
            End If
            SharedData.SetConnection(daWarehouseInfo)
            SharedData.SetConnection(daDocAttach)
            SharedData.SetConnection(daSelAndBuyForm1)
            SharedData.SetConnection(daChequeFree)

            SharedData.SetConnection(daPayedFor)


            SecLog.SaveLog("Document Save END Finnally " & NewNumber)
        End Try


    End Function

#End Region

#End Region

    ''' <summary>
    ''' Returns the item count of the document with this number, or -1 when no header has the number
    ''' or the count comes back null.
    ''' </summary>
    Public Function GetItemCount(DocNumber As Long) As Integer
        Dim C As Integer
        SecLog.SaveLog("Document GetItemCount DocNumber=" & DocNumber)

        ' The header ID is fetched first; the same command object is then reused for the count
        ' query.
        Using Cmd As New SqlCommand("Select ID from AccDocHeader WITH(NOLOCK) WHERE Number=" & DocNumber, myConnection)
            Cmd.CommandTimeout = Cmd.Connection.ConnectionTimeout
            ' The command joins LockTrans only when OpenConn returns True; CloseConn runs in
            ' Finally even when a query throws.
            If OpenConn() Then Cmd.Transaction = LockTrans
            Try
                Dim Res As Object = Cmd.ExecuteScalar
                If Res Is Nothing OrElse Res Is DBNull.Value Then Return -1
                ' If several headers share the number, ExecuteScalar returns only the first ID, so
                ' only that header's items are counted.
                Cmd.CommandText = "SELECT Count(*) FROM AccDocItem WITH(NOLOCK) WHERE HeaderID=" & Res
                Res = Cmd.ExecuteScalar
                If Res Is Nothing OrElse Res Is DBNull.Value Then Return -1
                C = CType(Res, Integer)
            Finally
                CloseConn()
            End Try
        End Using
        Return C
    End Function

    ''' <summary>
    ''' Returns the converted header date followed by a label and the item count, or a fixed label
    ''' when no header has the number.
    ''' </summary>
    Public Function GetItemCountAndDate(DocNumber As Long) As String
        Dim C As Integer, DocDate As String
        SecLog.SaveLog("Document GetItemCountAndDate DocNumber=" & DocNumber)

        ' The subquery counts items across every header with this number; a null result is taken
        ' as zero items.
        Using Cmd As New SqlCommand("SELECT Count(*) FROM AccDocItem WITH(NOLOCK) WHERE HeaderID IN (Select ID from AccDocHeader WITH(NOLOCK) WHERE Number=" & DocNumber & ")", myConnection)
            Cmd.CommandTimeout = Cmd.Connection.ConnectionTimeout
            If OpenConn() Then Cmd.Transaction = LockTrans
            Try
                Dim Res As Object = Cmd.ExecuteScalar
                If Res Is Nothing OrElse Res Is DBNull.Value Then
                    C = 0
                Else
                    C = CType(Res, Integer)
                End If

                ' The date is converted by the database function dbo.FARSI_DATE2; a missing or
                ' null date returns early with the fixed label.
                Cmd.CommandText = "SELECT dbo.FARSI_DATE2(DocDate) as DocDatePer FROM AccDocHeader WITH(NOLOCK) WHERE Number = " & DocNumber
                Res = Cmd.ExecuteScalar
                If Res Is Nothing OrElse Res Is DBNull.Value Then
                    Return "جدید"
                Else
                    DocDate = CType(Res, String)
                End If
            Finally
                CloseConn()
            End Try
        End Using
        Return DocDate & " بند: " & C.ToString
    End Function

    ''' <summary>
    ''' Returns the UserNumber stored on the header with this document number, or -1 when there is
    ''' no such header or the value is null.
    ''' </summary>
    Public Function GetUserNumber(DocNumber As Long) As Long
        Dim C As Long
        Using Cmd As New SqlCommand("SELECT UserNumber FROM AccDocHeader WITH(NOLOCK) WHERE Number=" & DocNumber, myConnection)
            Cmd.CommandTimeout = Cmd.Connection.ConnectionTimeout
            If OpenConn() Then Cmd.Transaction = LockTrans
            Try
                Dim Res As Object = Cmd.ExecuteScalar
                If Res Is Nothing OrElse Res Is DBNull.Value Then Return -1
                C = CType(Res, Long)
            Finally
                CloseConn()
            End Try
        End Using
        Return C
    End Function

End Class
