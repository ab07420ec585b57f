' Reads accounting document data into a typed dsDoc dataset and answers scalar lookups such as
' first and last values, counts and IDs. Every method builds a SqlCommand on myConnection and
' joins it to LockTrans when OpenConn returns True. Each then calls CloseConn in a Finally block,
' so each call pairs its own open and close. The Find methods load a starting row, then the rows
' keyed off it (sibling items, headers, attachments, cheque details) into the caller's dataset,
' with constraint checks off while tables fill out of parent-child order. The first and last
' lookups all go through GetFirst and GetLast, and typed wrappers convert the result and default
' to 0, Nothing or -1.
#Region "Imports"
Imports System.Data.SqlClient
Imports AccWin.AccTools
Imports AccWin.AccTools.Common
Imports AccWin.AccTools.Data
Imports FenletorTools
Imports ClassPluggableSearch
Imports AccWinData
Imports System.Drawing.Drawing2D
#End Region


Partial Public Class Document
    Implements IDisposable
#Region "Variable"

#End Region

#Region "Member Variable"
#End Region


#Region "Deleration"

#End Region

#Region "Select Functions"

    ''' <summary>
    ''' Loads the item with this ID, every item sharing both its HeaderID and RelationID, the owning
    ''' header and that header's attachments into ds. Rows whose key is already in ds are
    ''' overwritten, so repeated calls add documents without duplicating rows. An ID that matches
    ''' nothing leaves ds unchanged.
    ''' </summary>
    Public Sub FindItemByID(ByVal ID As Long, ByVal ds As dsDoc)
        Using Comm As New SqlClient.SqlCommand("", myConnection)
            ' CommandTimeout is in seconds, so each query gets the same wait as the connection's
            ' open timeout.
            Comm.CommandTimeout = Comm.Connection.ConnectionTimeout
            ' The command joins LockTrans only when OpenConn returns True; the CloseConn in
            ' Finally is the matching step for this open.
            If OpenConn() Then Comm.Transaction = LockTrans
            Try
                ' Items load before their headers, so relation checks would fail mid-load. Turning
                ' checking back on after all three tables are filled raises a ConstraintException
                ' if any row is still orphaned.
                ds.EnforceConstraints = False

                ' The two subqueries pick up the item's own HeaderID and RelationID. For an item
                ' with HeaderID 10 and RelationID 3, this returns every row of header 10 with
                ' RelationID 3, including the requested row.
                Comm.CommandText = "SELECT * FROM AccDocItem WITH(NOLOCK) WHERE ID=" & ID & " OR (HeaderID in (SELECT HeaderID FROM AccDocItem WITH(NOLOCK) WHERE ID=" & ID & ") and RelationID in (SELECT RelationID FROM AccDocItem WITH(NOLOCK) WHERE ID=" & ID & "))"
                ' OverwriteChanges replaces both current and original values of rows whose primary
                ' key already exists, so pending edits to those rows are discarded.
                ds.AccDocItem.Load(Comm.ExecuteReader(), Data.LoadOption.OverwriteChanges)
                Comm.CommandText = "SELECT * FROM AccDocHeader WITH(NOLOCK) WHERE ID IN (SELECT HeaderID FROM AccDocItem WITH(NOLOCK) WHERE ID=" & ID & ")"
                ds.AccDocHeader.Load(Comm.ExecuteReader(), Data.LoadOption.OverwriteChanges)
                ' Attachments hang off the header through DocHeaderID, not off the item, so every
                ' attachment of the document is loaded.
                Comm.CommandText = "SELECT * FROM AccDocAttach WITH(NOLOCK) WHERE DocHeaderID IN (SELECT HeaderID FROM AccDocItem WITH(NOLOCK) WHERE ID=" & ID & ")"
                ds.AccDocAttach.Load(Comm.ExecuteReader(), Data.LoadOption.OverwriteChanges)

                ds.EnforceConstraints = True
            Finally
                CloseConn()
            End Try
        End Using
    End Sub

    ''' <summary>
    ''' Loads only the single item row into ds.AccDocItem, without its header, sibling items or
    ''' attachments.
    ''' </summary>
    Public Sub LoadItemByID(ByVal ID As Long, ByVal ds As dsDoc)

        Using Comm As New SqlClient.SqlCommand("SELECT * FROM AccDocItem WITH(NOLOCK) WHERE ID=" & ID, myConnection)
            Comm.CommandTimeout = Comm.Connection.ConnectionTimeout
            If OpenConn() Then Comm.Transaction = LockTrans
            Try
                ds.EnforceConstraints = False

                ds.AccDocItem.Load(Comm.ExecuteReader(), Data.LoadOption.OverwriteChanges)
            Finally
                CloseConn()
            End Try
        End Using
    End Sub

    ''' <summary>
    ''' Works on a fresh dsDoc and returns a single item row. When several items point at the same
    ''' related record, the first row loaded is returned; when none do, Nothing is returned. The
    ''' matching headers and attachments stay reachable through the returned row's table's DataSet.
    ''' </summary>
    Public Function FindItemByTableRef(ByVal RelationTable As RelatedObjectType, ByVal RelationTableID As Long) As dsDoc.AccDocItemRow
        SecLog.SaveLog("Document RelationTableID RelationTable=" & RelationTable & ", RelationTableID=" & RelationTableID)
        Dim ds As New dsDoc
        Me.FindItemByTableRef(RelationTable, RelationTableID, ds)
        If ds.AccDocItem.Count > 0 Then
            SecLog.SaveLog("Document RelationTableID Sucess")
            Return ds.AccDocItem(0)
        Else
            SecLog.SaveLog("Document RelationTableID Failed")
            Return Nothing
        End If
    End Function

    ''' <summary>
    ''' Fills ds with every item whose RelationTable and RelationTableID both match, plus their
    ''' headers and those headers' attachments.
    ''' </summary>
    Public Sub FindItemByTableRef(ByVal RelationTable As RelatedObjectType, ByVal RelationTableID As Long, ds As dsDoc)
        Using Comm As New SqlClient.SqlCommand("", myConnection)
            Comm.CommandTimeout = Comm.Connection.ConnectionTimeout
            If OpenConn() Then Comm.Transaction = LockTrans
            Try
                ds.EnforceConstraints = False

                ' CInt writes the enum's numeric value into the SQL, so RelationTable is compared
                ' as a number.
                Comm.CommandText = "SELECT * FROM AccDocItem WITH(NOLOCK) WHERE RelationTable=" & CInt(RelationTable) & " AND RelationTableID=" & RelationTableID
                ds.AccDocItem.Load(Comm.ExecuteReader(), Data.LoadOption.OverwriteChanges)
                Comm.CommandText = "SELECT * FROM AccDocHeader WITH(NOLOCK) WHERE ID IN (SELECT HeaderID FROM AccDocItem WITH(NOLOCK) WHERE RelationTable=" & CInt(RelationTable) & " AND RelationTableID=" & RelationTableID & ")"
                ds.AccDocHeader.Load(Comm.ExecuteReader(), Data.LoadOption.OverwriteChanges)
                Comm.CommandText = "SELECT * FROM AccDocAttach WITH(NOLOCK) WHERE DocHeaderID IN (SELECT HeaderID FROM AccDocItem WITH(NOLOCK) WHERE RelationTable=" & CInt(RelationTable) & " AND RelationTableID=" & RelationTableID & ")"
                ds.AccDocAttach.Load(Comm.ExecuteReader(), Data.LoadOption.OverwriteChanges)

                ds.EnforceConstraints = True
            Finally
                CloseConn()
            End Try
        End Using
    End Sub

    ''' <summary>
    ''' Loads an incoming cheque with its credit and owner rows, then the document items it points
    ''' to and their headers.
    ''' </summary>
    Public Sub FindChequeInByID(ByVal ID As Long, ByVal ds As dsDoc)
        SecLog.SaveLog("Document FindChequeInByID ID=" & ID & " AccChequeInCount=" & ds.AccChequeIn.Count)
        Using Comm As New SqlClient.SqlCommand("", myConnection)
            Comm.CommandTimeout = Comm.Connection.ConnectionTimeout
            If OpenConn() Then Comm.Transaction = LockTrans
            Try
                ds.EnforceConstraints = False
                Comm.CommandText = "SELECT * FROM AccChequeIn WITH(NOLOCK) WHERE ID=" & ID
                ds.AccChequeIn.Load(Comm.ExecuteReader(), Data.LoadOption.OverwriteChanges)

                ' The list is built from every row in ds.AccChequeIn, including rows loaded before
                ' this call, so credits and owners for those cheques are reloaded too.
                Dim IDList As String = AccWin.AccTools.Common.GetIDList(ds.AccChequeIn, "ID", False)
                Comm.CommandText = "SELECT * FROM AccChequeInCredit WITH(NOLOCK) WHERE ChequeInID IN " & IDList
                ds.AccChequeInCredit.Load(Comm.ExecuteReader(), Data.LoadOption.OverwriteChanges)
                Comm.CommandText = "SELECT * FROM AccChequeInOwner WITH(NOLOCK) WHERE ChequeInID IN " & IDList
                ds.AccChequeInOwner.Load(Comm.ExecuteReader(), Data.LoadOption.OverwriteChanges)

                Dim Cheque As dsDoc.AccChequeInRow
                Cheque = ds.AccChequeIn.FindByID(ID)
                If Cheque IsNot Nothing Then
                    ' Null item IDs become 0 so they can go into the IN list, and the ID <> 0
                    ' filter then drops them. Assigning to the row changes it in ds, so an
                    ' Unchanged cheque row becomes Modified.
                    If Cheque.IsCashDocItemIDNull Then Cheque.CashDocItemID = 0
                    If Cheque.IsReturnDocItemIDNull Then Cheque.ReturnDocItemID = 0
                    If Cheque.IsDocItemIDNull Then Cheque.DocItemID = 0
                    ' With DocItemID 15 and the cash and return IDs null, the zeroing above gives
                    ' "ID IN (15,0,0)", which matches only item 15. The same filter text is reused
                    ' for the header query below.
                    IDList = "WITH(NOLOCK) WHERE ID <> 0 AND ID IN (" & Cheque.DocItemID & "," & Cheque.CashDocItemID & "," & Cheque.ReturnDocItemID & ")"
                    Comm.CommandText = "SELECT * FROM AccDocItem " & IDList
                    ds.AccDocItem.Load(Comm.ExecuteReader(), Data.LoadOption.OverwriteChanges)

                    ' Only the last row in ds.AccDocItem is expanded to its siblings with the same
                    ' HeaderID and RelationID. When several items are linked, or ds already held
                    ' items before this call, the other items are not expanded.
                    If ds.AccDocItem.Count > 0 Then
                        Comm.CommandText = "SELECT * FROM AccDocItem WITH(NOLOCK) WHERE ID <> 0 AND HeaderID=" & ds.AccDocItem(ds.AccDocItem.Count - 1).HeaderID & " AND RelationID=" & ds.AccDocItem(ds.AccDocItem.Count - 1).RelationID
                        ds.AccDocItem.Load(Comm.ExecuteReader(), Data.LoadOption.OverwriteChanges)
                    End If
                    ' Headers are selected through the cheque's linked item IDs only, not through
                    ' the siblings just loaded.
                    Comm.CommandText = "SELECT * FROM AccDocHeader WITH(NOLOCK) WHERE ID IN (SELECT HeaderID FROM AccDocItem " & IDList & ")"
                    ds.AccDocHeader.Load(Comm.ExecuteReader(), Data.LoadOption.OverwriteChanges)
                End If

                ds.EnforceConstraints = True
            Finally
                CloseConn()
            End Try
        End Using
        SecLog.SaveLog("Document FindChequeInByID End AccChequeInCount=" & ds.AccChequeIn.Count)
    End Sub

    ''' <summary>
    ''' Loads one outgoing-cheque item info row with its parent cheque, the parent's debit rows, the
    ''' linked document items and their headers. The cheque-info lookup table is fetched first when
    ''' ds has none.
    ''' </summary>
    Public Sub FindChequeOutItemInfoByID(ByVal ID As Long, ByVal ds As dsDoc)
        SecLog.SaveLog("Document FindChequeOutItemInfoByID ID=" & ID & " AccChequeOutItemInfoCount=" & ds.AccChequeOutItemInfo.Count)
        Using Comm As New SqlClient.SqlCommand("", myConnection)
            Comm.CommandTimeout = Comm.Connection.ConnectionTimeout
            If OpenConn() Then Comm.Transaction = LockTrans
            Try
                ds.EnforceConstraints = False
                ' The lookup is queried only while ds has no AccChequeInfo rows, so later calls
                ' with the same ds reuse it. SetChequeInfoTitle runs on it right after each fetch.
                If ds.AccChequeInfo.Count <= 0 Then
                    Comm.CommandText = "SELECT * FROM AccChequeInfo WITH(NOLOCK)"
                    ds.AccChequeInfo.Load(Comm.ExecuteReader(), Data.LoadOption.OverwriteChanges)
                    ChequeOut.SetChequeInfoTitle(ds.AccChequeInfo)
                End If

                ' If no info row has this ID, FindByID returns Nothing and nothing beyond the
                ' lookup table is loaded.
                Comm.CommandText = "SELECT * FROM AccChequeOutItemInfo WITH(NOLOCK) WHERE ID=" & ID
                ds.AccChequeOutItemInfo.Load(Comm.ExecuteReader(), Data.LoadOption.OverwriteChanges)
                Dim Item As dsDoc.AccChequeOutItemInfoRow = ds.AccChequeOutItemInfo.FindByID(ID)
                If Item IsNot Nothing Then
                    ' The parent cheque must be in ds before the IN list is built, because
                    ' Item.AccChequeOutRow follows the relation to that row to read its DocItemID.
                    Comm.CommandText = "SELECT * FROM AccChequeOut WITH(NOLOCK) WHERE ID=" & Item.ChequeOutID
                    ds.AccChequeOut.Load(Comm.ExecuteReader(), Data.LoadOption.OverwriteChanges)

                    Comm.CommandText = "SELECT * FROM AccChequeOutDebit WITH(NOLOCK) WHERE ChequeOutID=" & Item.ChequeOutID
                    ds.AccChequeOutDebit.Load(Comm.ExecuteReader(), Data.LoadOption.OverwriteChanges)

                    ' Uses the same zero-then-filter scheme as incoming cheques; the third ID is
                    ' the parent cheque's DocItemID rather than a column of the info row.
                    If Item.IsCashDocItemIDNull Then Item.CashDocItemID = 0
                    If Item.IsReturnDocItemIDNull Then Item.ReturnDocItemID = 0
                    Dim IDList As String = "WITH(NOLOCK) WHERE ID <> 0 AND ID IN (" & Item.CashDocItemID & "," & Item.ReturnDocItemID & "," & Item.AccChequeOutRow.DocItemID & ")"
                    Comm.CommandText = "SELECT * FROM AccDocItem " & IDList
                    ds.AccDocItem.Load(Comm.ExecuteReader(), Data.LoadOption.OverwriteChanges)

                    ' As with incoming cheques, only the last item row in ds is expanded to its
                    ' HeaderID and RelationID siblings.
                    If ds.AccDocItem.Count > 0 Then
                        Comm.CommandText = "SELECT * FROM AccDocItem WITH(NOLOCK) WHERE ID <> 0 AND HeaderID=" & ds.AccDocItem(ds.AccDocItem.Count - 1).HeaderID & " AND RelationID=" & ds.AccDocItem(ds.AccDocItem.Count - 1).RelationID
                        ds.AccDocItem.Load(Comm.ExecuteReader(), Data.LoadOption.OverwriteChanges)
                    End If
                    Comm.CommandText = "SELECT * FROM AccDocHeader WITH(NOLOCK) WHERE ID IN (SELECT HeaderID FROM AccDocItem " & IDList & ")"
                    ds.AccDocHeader.Load(Comm.ExecuteReader(), Data.LoadOption.OverwriteChanges)
                End If
                ds.EnforceConstraints = True
            Finally
                CloseConn()
            End Try
        End Using
        SecLog.SaveLog("Document FindChequeOutItemInfoByID END AccChequeOutItemInfoCount=" & ds.AccChequeOutItemInfo.Count)
    End Sub

    ''' <summary>
    ''' Loads an outgoing cheque with all its item info and debit rows, then, for each info row, its
    ''' cash, return and cheque document items and their headers. Sibling items are not expanded
    ''' here, unlike the single-item version.
    ''' </summary>
    Public Sub FindChequeOutByID(ByVal ID As Long, ByVal ds As dsDoc)

        Using Comm As New SqlClient.SqlCommand("", myConnection)
            Comm.CommandTimeout = Comm.Connection.ConnectionTimeout
            If OpenConn() Then Comm.Transaction = LockTrans
            Try
                ds.EnforceConstraints = False
                Comm.CommandText = "SELECT * FROM AccChequeOut WITH(NOLOCK) WHERE ID=" & ID
                ds.AccChequeOut.Load(Comm.ExecuteReader(), Data.LoadOption.OverwriteChanges)

                Comm.CommandText = "SELECT * FROM AccChequeOutItemInfo WITH(NOLOCK) WHERE ChequeOutID=" & ID
                ds.AccChequeOutItemInfo.Load(Comm.ExecuteReader(), Data.LoadOption.OverwriteChanges)

                Comm.CommandText = "SELECT * FROM AccChequeOutDebit WITH(NOLOCK) WHERE ChequeOutID=" & ID
                ds.AccChequeOutDebit.Load(Comm.ExecuteReader(), Data.LoadOption.OverwriteChanges)

                Dim Cheque As dsDoc.AccChequeOutRow = ds.AccChequeOut.FindByID(ID)
                If Cheque IsNot Nothing Then
                    ' Info rows are reached through the relation to the cheque. A cheque with no
                    ' info rows therefore loads no document items or headers.
                    Dim Info() As dsDoc.AccChequeOutItemInfoRow = Cheque.GetAccChequeOutItemInfoRows
                    For Each Item As dsDoc.AccChequeOutItemInfoRow In Info
                        If Item.IsCashDocItemIDNull Then Item.CashDocItemID = 0
                        If Item.IsReturnDocItemIDNull Then Item.ReturnDocItemID = 0
                        ' The cheque's own DocItemID appears in every iteration, so that item and
                        ' its header are reloaded once per info row; OverwriteChanges keeps them
                        ' from duplicating.
                        Dim IDList As String = "WITH(NOLOCK) WHERE ID <> 0 AND ID IN (" & Item.CashDocItemID & "," & Item.ReturnDocItemID & "," & Item.AccChequeOutRow.DocItemID & ")"
                        Comm.CommandText = "SELECT * FROM AccDocItem " & IDList
                        ds.AccDocItem.Load(Comm.ExecuteReader(), Data.LoadOption.OverwriteChanges)
                        Comm.CommandText = "SELECT * FROM AccDocHeader WITH(NOLOCK) WHERE ID IN (SELECT HeaderID FROM AccDocItem " & IDList & ")"
                        ds.AccDocHeader.Load(Comm.ExecuteReader(), Data.LoadOption.OverwriteChanges)
                    Next
                End If
                ds.EnforceConstraints = True
            Finally
                CloseConn()
            End Try
        End Using
    End Sub

    ''' <summary>
    ''' Writes the pending inserts, updates and deletes in ds.AccDocHeader through the shared header
    ''' adapter. Items and other tables in ds are not saved here, and an empty header table skips
    ''' the write entirely.
    ''' </summary>
    Public Sub UpdateMain(ByVal ds As dsDoc)
        If ds.AccDocHeader.Count > 0 Then
            SecLog.SaveLog("Document UpdateMain Number(0)=" & ds.AccDocHeader(0).Number & " AccDocHeaderCount=" & ds.AccDocHeader.Count)
            ' The adapter's commands join LockTrans only when OpenConn returns True, the same way
            ' the reads enlist.
            If OpenConn() Then SetDataAdapterTransaction(SharedData.daDocHeader, LockTrans)
            SharedData.SetConnection(SharedData.daDocHeader, myConnection)
            Try
                SharedData.daDocHeader.Update(ds.AccDocHeader)
            Finally
                ' Sits in Finally so this second SetConnection call runs even when Update throws.
                SharedData.SetConnection(SharedData.daDocHeader)
                CloseConn()
            End Try
            SecLog.SaveLog("Document UpdateMain END Number(0)=" & ds.AccDocHeader(0).Number & " AccDocHeaderCount=" & ds.AccDocHeader.Count)
        End If

    End Sub

#End Region

#Region "Getting First and Last Number"

    ''' <summary>
    ''' Returns the smallest value of Field among rows with ID &gt; 0, or Nothing when there is no
    ''' such row or the value is NULL. Table and Field are pasted into the SQL as identifiers, so
    ''' they must be real table and column names.
    ''' </summary>
    Public Function GetFirst(ByVal Table As String, ByVal Field As String) As Object
        SecLog.SaveLog("Document GetFirst Table=" & Table & " Field=" & Field)
        ' SQL Server sorts NULL before any value in ascending order, so one NULL in Field makes
        ' this return Nothing even when other rows have values.
        Using Comm As New SqlClient.SqlCommand("SELECT Top 1 " & Field & " FROM " & Table & " WITH(NOLOCK) WHERE ID > 0 ORDER BY " & Field & " ASC", myConnection)
            Comm.CommandTimeout = Comm.Connection.ConnectionTimeout
            If OpenConn() Then Comm.Transaction = LockTrans
            Try
                Dim Tmp As Object = Comm.ExecuteScalar
                If Tmp Is Nothing OrElse Tmp Is DBNull.Value Then
                    Return Nothing
                Else
                    Return Tmp
                End If
            Finally
                CloseConn()
            End Try
        End Using
    End Function

    ''' <summary>
    ''' Returns the largest value instead. In descending order NULLs sort last, so Nothing comes
    ''' back only when every row's value is NULL or no row has ID &gt; 0.
    ''' </summary>
    Public Function GetLast(ByVal Table As String, ByVal Field As String) As Object
        SecLog.SaveLog("Document GetLast Table=" & Table & " Field=" & Field)
        Using Comm As New SqlClient.SqlCommand("SELECT Top 1 " & Field & " FROM " & Table & " WITH(NOLOCK) WHERE ID > 0 ORDER BY " & Field & " DESC", myConnection)
            Comm.CommandTimeout = Comm.Connection.ConnectionTimeout
            If OpenConn() Then Comm.Transaction = LockTrans
            Try
                Dim Tmp As Object = Comm.ExecuteScalar
                If Tmp Is Nothing OrElse Tmp Is DBNull.Value Then
                    Return Nothing
                Else
                    Return Tmp
                End If
            Finally
                CloseConn()
            End Try
        End Using
    End Function

    ''' <summary>
    ''' Counts items across all documents whose header DocDate is on or after the given day; returns
    ''' 0 when there are none.
    ''' </summary>
    Public Function GetItemCount(ByVal AfterDate As Date) As Long
        ' The count is inclusive of AfterDate.
        Using Comm As New SqlClient.SqlCommand("SELECT Count(*) FROM AccDocItem WITH(NOLOCK) where  HeaderID in (Select ID from AccDocHeader WITH(NOLOCK) where DOCDATE >= '" & AfterDate.ToString("yyyy/MM/dd", Globalization.CultureInfo.InvariantCulture) & "')", myConnection)
            Comm.CommandTimeout = Comm.Connection.ConnectionTimeout
            If OpenConn() Then Comm.Transaction = LockTrans
            Try
                Dim Tmp As Object = Comm.ExecuteScalar
                If Tmp Is Nothing OrElse Tmp Is DBNull.Value Then
                    Return 0
                Else
                    ' COUNT(*) comes back as an Integer and is widened to Long on return.
                    Return Tmp
                End If
            Finally
                CloseConn()
            End Try
        End Using
    End Function

    ''' <summary>
    ''' Returns the highest RelationID among the header's items, or 0 when the header has none;
    ''' items with RelationID 1, 2 and 4 give 4.
    ''' </summary>
    Public Function GetMaxRelationID(ByVal HeaderID As Long) As Integer
        SecLog.SaveLog("Document GetMaxRelationID HeaderID=" & HeaderID)
        Using Comm As New SqlClient.SqlCommand("SELECT Top 1 RelationID FROM AccDocItem WITH(NOLOCK) WHERE HeaderID=" & HeaderID & " ORDER BY RelationID DESC", myConnection)
            Comm.CommandTimeout = Comm.Connection.ConnectionTimeout
            If OpenConn() Then Comm.Transaction = LockTrans
            Try
                Dim Tmp As Object = Comm.ExecuteScalar
                If Tmp Is Nothing OrElse Tmp Is DBNull.Value Then
                    Return 0
                Else
                    ' The Object from ExecuteScalar is converted to Integer implicitly on return.
                    Return Tmp
                End If
            Finally
                CloseConn()
            End Try
        End Using
    End Function

    ''' <summary>
    ''' The four header and item wrappers only fix the table name, so Field still passes through the
    ''' ID &gt; 0 filter and NULL ordering of GetFirst and GetLast.
    ''' </summary>
    Public Function GetHeaderFirst(ByVal Field As String) As Object
        Return GetFirst("AccDocHeader", Field)
    End Function

    Public Function GetHeaderLast(ByVal Field As String) As Object
        Return GetLast("AccDocHeader", Field)
    End Function

    Public Function GetItemFirst(ByVal Field As String) As Object
        Return GetFirst("AccDocItem", Field)
    End Function

    Public Function GetItemLast(ByVal Field As String) As Object
        Return GetLast("AccDocItem", Field)
    End Function

    ''' <summary>
    ''' Returns 0 when there are no headers with ID &gt; 0, so the result cannot be told apart from
    ''' a real Number of 0.
    ''' </summary>
    Public Function GetFirstNumber() As Long
        Dim Tmp As Object = GetHeaderFirst("Number")
        If Tmp Is Nothing Then
            Return 0
        Else
            Return CLng(Tmp)
        End If
    End Function
    Public Function GetLastNumber() As Long
        Dim Tmp As Object = GetHeaderLast("Number")
        If Tmp Is Nothing Then
            Return 0
        Else
            Return CLng(Tmp)
        End If
    End Function
    ''' <summary>
    ''' SQL Server orders by the UserNumber column's own type before CLng converts the value it
    ''' returns.
    ''' </summary>
    Public Function GetLastUserNumber() As Long
        Dim Tmp As Object = GetHeaderLast("UserNumber")
        If Tmp Is Nothing Then
            Return 0
        Else
            Return CLng(Tmp)
        End If
    End Function

    Public Function GetFirstUserNumber() As Long
        Dim Tmp As Object = GetHeaderFirst("UserNumber")
        If Tmp Is Nothing Then
            Return 0
        Else
            Return CLng(Tmp)
        End If
    End Function

    ''' <summary>
    ''' Returning Nothing from a Date function yields Date.MinValue, which is what callers see when
    ''' no header has ID &gt; 0.
    ''' </summary>
    Public Function GetFirstDate() As Date
        Dim Tmp As Object = GetHeaderFirst("DocDate")
        If Tmp Is Nothing Then
            Return Nothing
        Else
            Return CDate(Tmp)
        End If
    End Function

    Public Function GetLastDate() As Date
        Dim Tmp As Object = GetHeaderLast("DocDate")
        If Tmp Is Nothing Then
            Return Nothing
        Else
            Return CDate(Tmp)
        End If
    End Function

    ''' <summary>
    ''' Debit is ordered by amount, not by document date, so this is the smallest debit on any item
    ''' with ID &gt; 0, or 0 when there are no items.
    ''' </summary>
    Public Function GetFirstDebit() As Decimal
        Dim Tmp As Object = GetItemFirst("Debit")
        If Tmp Is Nothing Then
            Return 0
        Else
            Return CDec(Tmp)
        End If
    End Function
    Public Function GetLastDebit() As Decimal
        Dim Tmp As Object = GetItemLast("Debit")
        If Tmp Is Nothing Then
            Return 0
        Else
            Return CDec(Tmp)
        End If
    End Function

    ''' <summary>
    ''' Returns the smallest Credit amount. An item whose Credit is NULL makes this return 0,
    ''' because the ascending order puts NULL first.
    ''' </summary>
    Public Function GetFirstCredit() As Decimal
        Dim Tmp As Object = GetItemFirst("Credit")
        If Tmp Is Nothing Then
            Return 0
        Else
            Return CDec(Tmp)
        End If
    End Function
    Public Function GetLastCredit() As Decimal
        Dim Tmp As Object = GetItemLast("Credit")
        If Tmp Is Nothing Then
            Return 0
        Else
            Return CDec(Tmp)
        End If
    End Function

    ''' <summary>
    ''' Returns the ID of the header with this Number, or -1 when none matches, so -1 and not 0
    ''' marks not found. If several headers share the number, ExecuteScalar takes the first row of
    ''' an unordered result, so which ID comes back is not fixed.
    ''' </summary>
    Public Function GetIDByNumber(ByVal Number As Long) As Long
        SecLog.SaveLog("Document GetIDByNumber Number=" & Number)
        Using Comm As New SqlClient.SqlCommand("SELECT ID FROM AccDocHeader WITH(NOLOCK) WHERE Number=" & Number, myConnection)
            Comm.CommandTimeout = Comm.Connection.ConnectionTimeout
            If OpenConn() Then Comm.Transaction = LockTrans
            Try
                Dim Tmp As Object = Comm.ExecuteScalar
                If Tmp Is Nothing OrElse Tmp Is DBNull.Value Then
                    Return -1
                Else
                    Return Tmp
                End If
            Finally
                CloseConn()
            End Try
        End Using
    End Function
    ''' <summary>
    ''' Works the same way as GetIDByNumber but matches UserNumber, with -1 for no match and no
    ''' fixed choice among duplicates.
    ''' </summary>
    Public Function GetIDByUserNumber(ByVal UserNumber As Long) As Long
        SecLog.SaveLog("Document GetIDByNumber UserNumber=" & UserNumber)
        Using Comm As New SqlClient.SqlCommand("SELECT ID FROM AccDocHeader WITH(NOLOCK) WHERE UserNumber=" & UserNumber, myConnection)
            Comm.CommandTimeout = Comm.Connection.ConnectionTimeout
            If OpenConn() Then Comm.Transaction = LockTrans
            Try
                Dim Tmp As Object = Comm.ExecuteScalar
                If Tmp Is Nothing OrElse Tmp Is DBNull.Value Then
                    Return -1
                Else
                    Return Tmp
                End If
            Finally
                CloseConn()
            End Try
        End Using
    End Function
#End Region

End Class
