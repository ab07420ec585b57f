Imports AccWin.AccTools

Imports System.Data.SqlClient
Imports AccWinData.dsReports

Partial Public Class SellFactor

    Implements IDisposable


    Public Sub FillByID(ByVal ID As Long, ByVal ds As AccWinData.dsDoc, ByVal Lock As Boolean, Optional ByVal Clear As Boolean = True)
        Using dc As New SqlCommand(String.Empty, myConnection)
            dc.CommandTimeout = myConnection.ConnectionTimeout
            ' With Lock and TransIsMyOwn, any earlier LockTrans is rolled back and the connection
            ' is reopened. Each locking call therefore starts a new ReadCommitted transaction and
            ' drops the lock held by the previous one. Otherwise the command joins LockTrans only
            ' when OpenConn returns True.
            If TransIsMyOwn AndAlso Lock Then
                If LockTrans IsNot Nothing Then
                    LockTrans.Rollback()
                    LockTrans.Dispose()
                    LockTrans = Nothing
                End If
                If (myConnection.State = ConnectionState.Open) Then myConnection.Close()
                myConnection.Open()
                LockTrans = myConnection.BeginTransaction(IsolationLevel.ReadCommitted)
                dc.Transaction = LockTrans
            Else
                If OpenConn() Then
                    dc.Transaction = LockTrans
                End If
            End If
            Try
                ' Clearing is skipped when TransIsMyOwn is False, so the rows loaded below merge
                ' with whatever ds already holds.
                If Clear AndAlso TransIsMyOwn Then
                    ds.AccSellFactorTrucksView.Clear()
                    ds.AccSellFactorTrucks.Clear()
                    ds.AccSellFactor.Clear()
                    ds.AccChequeInCredit.Clear()
                    ds.AccChequeInOwner.Clear()
                    ds.AccChequeIn.Clear()
                    ds.AccChequeOutDebit.Clear()
                    ds.AccChequeOutItemInfo.Clear()
                    ds.AccChequeOut.Clear()
                    ds.AccDocItem.Clear()
                    ds.AccDocHeader.Clear()
                End If
                ' An ID of zero or less loads nothing; only FillZeroIDs runs.
                If ID > 0 Then
                    ' Constraints are off while the related tables load one by one, so rows may
                    ' briefly lack their parents; they are switched back on after everything is
                    ' loaded.
                    ds.EnforceConstraints = False
                    Dim defaultTimeout = dc.CommandTimeout
                    Try
                        ' The combined update and select get a 5-second timeout. If that batch
                        ' fails, for example by timing out while waiting on a row lock, the Catch
                        ' restores the timeout and runs the select alone. The -1 to 0 cleanup is
                        ' then skipped, but the invoice still loads.
                        dc.CommandTimeout = 5
                        If Lock Then
                            dc.CommandText = "update AccSellFactor set DocItemID=0 where ID in (Select ID from AccSellFactor WITH(NOLOCK) where DocItemID=-1); " & "SELECT * FROM AccSellFactor WITH(NOLOCK) WHERE ID=" & ID
                        Else
                            dc.CommandText = "update AccSellFactor set DocItemID=0 where ID in (Select ID from AccSellFactor WITH(NOLOCK) where DocItemID=-1); " & "SELECT * FROM AccSellFactor WITH(NOLOCK) WHERE ID=" & ID
                        End If
                        ds.AccSellFactor.Load(dc.ExecuteReader, LoadOption.OverwriteChanges)
                        dc.CommandTimeout = defaultTimeout
                    Catch ex As Exception
                        dc.CommandTimeout = defaultTimeout
                        dc.CommandText = "SELECT * FROM AccSellFactor WITH(NOLOCK) WHERE ID=" & ID
                        ds.AccSellFactor.Load(dc.ExecuteReader, LoadOption.OverwriteChanges)
                    End Try
                    Dim dq = Now.Ticks
                    ' Headers are those of any item that the invoice or its trucks point to
                    ' through DocItemID, plus headers the trucks name directly through
                    ' DocHeaderID.
                    dc.CommandText = "SELECT * FROM AccDocHeader WITH(NOLOCK) WHERE ID IN (SELECT HeaderID FROM AccDocItem WITH(NOLOCK) WHERE ID IN (SELECT DocItemID FROM AccSellFactorTrucks WITH(NOLOCK) WHERE SellFactorID=" & ID & " UNION SELECT DocItemID FROM AccSellFactor WITH(NOLOCK) WHERE ID=" & ID & "))" & " OR ID IN (SELECT DocHeaderID FROM AccSellFactorTrucks WITH(NOLOCK) WHERE SellFactorID=" & ID & ")"
                    ds.AccDocHeader.Load(dc.ExecuteReader, LoadOption.OverwriteChanges)

                    ' Items are every item of that same set of headers, not only the linked ones,
                    ' so each loaded header arrives with all its lines.
                    dc.CommandText = "SELECT * FROM AccDocItem WITH(NOLOCK) WHERE HeaderID IN (SELECT DocHeaderID FROM AccSellFactorTrucks WITH(NOLOCK) WHERE SellFactorID=" & ID & ") OR (HeaderID IN (SELECT HeaderID FROM AccDocItem WITH(NOLOCK) WHERE ID IN (SELECT DocItemID FROM AccSellFactorTrucks WITH(NOLOCK) WHERE SellFactorID=" & ID & " UNION SELECT DocItemID FROM AccSellFactor WITH(NOLOCK) WHERE ID=" & ID & ")))"
                    ds.AccDocItem.Load(dc.ExecuteReader, LoadOption.OverwriteChanges)

                    ' Truck rows whose DocHeaderID or DocItemID is -1 are reset to 0 in the
                    ' database before the trucks are read, so this query never brings -1 into ds.
                    dc.CommandText = "update AccSellFactorTrucks set DocHeaderID=0 where ID in (Select ID from AccSellFactorTrucks WITH(NOLOCK) where DocHeaderID=-1); " & "update AccSellFactorTrucks set DocItemID=0 where ID in (Select ID from AccSellFactorTrucks WITH(NOLOCK) where DocItemID=-1); " & " SELECT * FROM AccSellFactorTrucks WITH(NOLOCK) WHERE SellFactorID=" & ID
                    ds.AccSellFactorTrucks.Load(dc.ExecuteReader, LoadOption.OverwriteChanges)

                    dc.CommandText = "SELECT * FROM AccSellFactorTrucksView WITH(NOLOCK) WHERE SellFactorID=" & ID
                    ds.AccSellFactorTrucksView.Load(dc.ExecuteReader, LoadOption.OverwriteChanges)
                    AccTools.SharedData.FillZeroIDs(ds, dc)
                    ' If the loaded rows break a constraint, the error is reported and a warning
                    ' is shown. The method then carries on with constraints still off instead of
                    ' throwing.
                    Try
                        ds.EnforceConstraints = True
                    Catch ex As Exception
                        Common.ReportErrors(ex, "", True)
                        FenletorLib.AzMsgBox.Show("<RED>به نظر میرسد ارتباطات اسناد این سفارش صحیح نیست.</RED>" & vbCr & vbCr & "<B>لطفا مورد بررسی و در صورت نیاز با پشتیبانی ارتباط بگیرید.</B>")
                    End Try
                    ' Locking works by writing the invoice row. The adapter joins LockTrans and
                    ' updates the first row's Description, so that row stays write-locked until
                    ' LockTrans ends. The toggle guarantees a changed value on every call: abc
                    ' becomes "abc " and on the next lock goes back to abc. Trim also drops any
                    ' leading spaces.
                    If Lock AndAlso ds.AccSellFactor.Count > 0 Then
                        Try
                            Common.SetDataAdapterTransaction(SharedData.daSellFactor, LockTrans)
                            SharedData.SetConnection(SharedData.daSellFactor, myConnection)
                            If ds.AccSellFactor(0).Description.EndsWith(" ") Then
                                ds.AccSellFactor(0).Description = ds.AccSellFactor(0).Description.Trim()
                            Else
                                ds.AccSellFactor(0).Description &= " "
                            End If
                            SharedData.daSellFactor.Update(ds.AccSellFactor)
                        Finally
                            ' The adapter's connection is reset with the one-argument call even
                            ' when Update throws.
                            SharedData.SetConnection(SharedData.daSellFactor)
                        End Try
                    End If
                Else
                    SharedData.FillZeroIDs(ds, dc)
                End If
            Finally
                ' For a locking call on an owned transaction the connection is left open, because
                ' closing it would end LockTrans and release the row lock.
                If TransIsMyOwn AndAlso Lock Then
                Else
                    CloseConn()
                End If
            End Try
            ' Null DocHeaderID values become 0 after loading; assigning them marks those rows as
            ' modified in ds.
            For Each row In ds.AccSellFactorTrucks
                If row.IsDocHeaderIDNull Then row.DocHeaderID = 0
            Next
        End Using
    End Sub

    ''' <summary>
    ''' Loads every header, item, invoice, truck and truck view row with no filter. Unlike FillByID,
    ''' it leaves EnforceConstraints as it is. A Lock call reuses whatever LockTrans is current
    ''' instead of starting a new one.
    ''' </summary>
    Public Sub Fill(ByVal ds As AccWinData.dsDoc, Optional ByVal Lock As Boolean = False)


        Using dc As New SqlCommand(String.Empty, myConnection)
            dc.CommandTimeout = dc.Connection.ConnectionTimeout
            If OpenConn() Then
                dc.Transaction = LockTrans
            End If

            Try
                ds.AccSellFactorTrucksView.Clear()
                ds.AccSellFactorTrucks.Clear()
                ds.AccSellFactor.Clear()
                ds.AccDocItem.Clear()
                ds.AccDocHeader.Clear()

                dc.CommandText = "SELECT * FROM AccDocHeader WITH (NOLOCK)"
                ds.AccDocHeader.Load(dc.ExecuteReader, LoadOption.OverwriteChanges)

                dc.CommandText = "SELECT * FROM AccDocItem  WITH (NOLOCK)"
                ds.AccDocItem.Load(dc.ExecuteReader, LoadOption.OverwriteChanges)

                dc.CommandText = "SELECT * FROM AccSellFactor WITH (NOLOCK) order by Number"
                ds.AccSellFactor.Load(dc.ExecuteReader, LoadOption.OverwriteChanges)

                ' Here any negative DocHeaderID is reset to 0, not only -1 as in FillByID.
                dc.CommandText = "update AccSellFactortrucks set docheaderid=0  where docheaderid<0;" &
                "SELECT * FROM AccSellFactorTrucks WITH (NOLOCK) ORDER BY SellFactorID, ID"
                ds.AccSellFactorTrucks.Load(dc.ExecuteReader, LoadOption.OverwriteChanges)

                dc.CommandText = "SELECT * FROM AccSellFactorTrucksView WITH (NOLOCK)"
                ds.AccSellFactorTrucksView.Load(dc.ExecuteReader, LoadOption.OverwriteChanges)

                ' The row toggled is the invoice with the lowest Number, because the invoices were
                ' loaded ordered by Number; the Description toggle is the same as in FillByID.
                If Lock AndAlso ds.AccSellFactor.Count > 0 Then
                    Try
                        Common.SetDataAdapterTransaction(SharedData.daSellFactor, LockTrans)
                        SharedData.SetConnection(SharedData.daSellFactor, myConnection)
                        If ds.AccSellFactor(0).Description.EndsWith(" ") Then
                            ds.AccSellFactor(0).Description = ds.AccSellFactor(0).Description.Trim()
                        Else
                            ds.AccSellFactor(0).Description &= " "
                        End If
                        SharedData.daSellFactor.Update(ds.AccSellFactor)
                    Finally
                        SharedData.SetConnection(SharedData.daSellFactor)
                    End Try
                End If
            Finally
                CloseConn()
            End Try
            For Each row In ds.AccSellFactorTrucks
                If row.IsDocHeaderIDNull Then row.DocHeaderID = 0
            Next
        End Using
    End Sub
    Public Sub FillPrev(ByVal ds As AccWinData.dsDoc, ByVal Filter As String)
        ' The previous year's database name is built from the current one. A name ending in a
        ' space and a number, such as Acc 1399, gives Acc 1398 with the rest of the name kept. Any
        ' other name falls back to year 1385, so 1384 is appended to the whole name.
        Dim SplitDBName = myConnection.Database.Split(" "c)
        Dim _Year As Integer
        Dim BaseName As String
        If (SplitDBName.Length > 1) And IsNumeric(SplitDBName(SplitDBName.Length - 1)) Then
            _Year = Integer.Parse(SplitDBName(SplitDBName.Length - 1))
            BaseName = String.Join(" ", SplitDBName, 0, SplitDBName.Length - 1)

        Else
            _Year = 1385
            BaseName = myConnection.Database
        End If
        Dim DB = BaseName & " " & (_Year - 1)
        ' Doubling ] keeps the name valid inside the square-bracket identifier used in the queries
        ' below.
        Dim SafeDB = DB.Replace("]", "]]")
        Using dc As New SqlCommand(String.Empty, myConnection)
            dc.CommandTimeout = dc.Connection.ConnectionTimeout
            If OpenConn() Then
                dc.Transaction = LockTrans
            End If

            Try
                ds.AccSellFactorTrucks.Clear()
                ds.AccSellFactor.Clear()
                ' The name is checked against sys.databases through a parameter. When it is
                ' absent, the method returns with both tables already cleared, and Finally still
                ' closes the connection.
                dc.CommandText = "SELECT name FROM sys.databases WHERE name = @DbName"
                dc.Parameters.AddWithValue("@DbName", DB)
                Dim found = dc.ExecuteScalar
                dc.Parameters.Clear()
                If found Is Nothing Then Return

                ds.EnforceConstraints = False
                ' Filter is SQL text placed after Where as it stands; a blank filter selects every
                ' row.
                If Filter.Trim = String.Empty Then Filter = "1=1"
                dc.CommandText = "SELECT * FROM [" & SafeDB & "].[dbo].[AccSellFactor] WITH (NOLOCK) Where " & Filter & " order by Number "
                ds.AccSellFactor.Load(dc.ExecuteReader, LoadOption.OverwriteChanges)

                ' The filter applies only to the invoice query, so trucks are chosen by the IDs of
                ' the invoices just loaded. EnforceConstraints is left False on return.
                dc.CommandText = "SELECT * FROM [" & SafeDB & "].[dbo].[AccSellFactorTrucks] WITH (NOLOCK) Where SellFactorID in " & Common.GetIDList(ds.AccSellFactor, "ID", False) & " ORDER BY SellFactorID, ID"
                ds.AccSellFactorTrucks.Load(dc.ExecuteReader, LoadOption.OverwriteChanges)
            Finally
                CloseConn()
            End Try
        End Using
    End Sub
    ''' <summary>
    ''' Loads the invoices matching Filter, a raw SQL condition, together with their trucks. The
    ''' trucks query repeats the same condition as a subquery, so both tables cover the same
    ''' invoices. EnforceConstraints is left False on return.
    ''' </summary>
    Public Sub Fill(ByVal ds As AccWinData.dsDoc, ByVal Filter As String)

        Using dc As New SqlCommand(String.Empty, myConnection)
            dc.CommandTimeout = dc.Connection.ConnectionTimeout
            If OpenConn() Then
                dc.Transaction = LockTrans
            End If

            Try
                ds.EnforceConstraints = False
                ds.AccSellFactor.Clear()
                ds.AccSellFactorTrucks.Clear()

                If Filter.Trim = String.Empty Then Filter = "1=1"

                dc.CommandText = "SELECT * FROM AccSellFactor WITH (NOLOCK) Where " & Filter & " order by Number "
                ds.AccSellFactor.Load(dc.ExecuteReader, LoadOption.OverwriteChanges)

                dc.CommandText = "SELECT * FROM AccSellFactorTrucks WITH (NOLOCK) Where SellFactorID in (SELECT ID FROM AccSellFactor WITH (NOLOCK) Where " & Filter & ") ORDER BY SellFactorID, ID"
                ds.AccSellFactorTrucks.Load(dc.ExecuteReader, LoadOption.OverwriteChanges)
            Finally
                CloseConn()
            End Try
            For Each row In ds.AccSellFactorTrucks
                If row.IsDocHeaderIDNull Then row.DocHeaderID = 0
            Next
        End Using
    End Sub
    ''' <summary>
    ''' Reloads only the invoice table, ordered by Number. Turning constraints back on checks the
    ''' new rows against the other tables already in ds. If that check fails, the exception
    ''' propagates after the connection is closed.
    ''' </summary>
    Public Sub FillMain(ByVal ds As AccWinData.dsDoc)
        Using dc As New SqlCommand(String.Empty, myConnection)
            dc.CommandTimeout = dc.Connection.ConnectionTimeout
            If OpenConn() Then
                dc.Transaction = LockTrans
            End If
            Try
                ds.EnforceConstraints = False

                ds.AccSellFactor.Clear()
                dc.CommandText = "SELECT * FROM AccSellFactor WITH (NOLOCK) order by Number"
                ds.AccSellFactor.Load(dc.ExecuteReader, LoadOption.OverwriteChanges)

                ds.EnforceConstraints = True
            Finally
                CloseConn()
            End Try
        End Using
    End Sub

    ''' <summary>
    ''' DocItemIDs is inserted right after in, so it must be a parenthesised list such as (5,7). The
    ''' function returns True when any truck row uses one of those items; the Nothing branch yields
    ''' False in this Boolean function.
    ''' </summary>
    Public Function IsDocItemForSellFactor(ByVal DocItemIDs As String) As Boolean
        Using dc As New SqlCommand(String.Empty, myConnection)
            dc.CommandTimeout = dc.Connection.ConnectionTimeout
            If OpenConn() Then
                dc.Transaction = LockTrans
            End If
            Try
                dc.CommandText = "SELECT Count(*) FROM AccSellFactorTrucks WITH(NOLOCK) WHERE DocItemID in " & DocItemIDs
                Dim myCount = dc.ExecuteScalar
                If myCount Is Nothing OrElse myCount Is DBNull.Value Then
                    Return Nothing
                Else
                    Return CInt(myCount) > 0
                End If
            Finally
                CloseConn()
            End Try
        End Using
    End Function

    ''' <summary>
    ''' Returns the ID of the header numbered DocNum, taken from ds when it is already there,
    ''' otherwise loaded from the database with all its items. The newly loaded header is taken to
    ''' be the last row of the table. When the database has no such header, Nothing yields 0.
    ''' </summary>
    Public Function AddDocHeader(ByVal DocNum As Long, ByVal ds As AccWinData.dsDoc) As Long
        Using dc As New SqlCommand(String.Empty, myConnection)
            dc.CommandTimeout = dc.Connection.ConnectionTimeout
            Dim Rows = CType(ds.AccDocHeader.Select("Number=" & DocNum), AccWinData.dsDoc.AccDocHeaderRow())
            If Rows.Length > 0 Then Return Rows(0).ID

            If OpenConn() Then
                dc.Transaction = LockTrans
            End If
            Try
                dc.CommandText = "SELECT * FROM AccDocHeader WITH(NOLOCK) WHERE Number=" & DocNum
                Dim counter = ds.AccDocHeader.Count
                ds.AccDocHeader.Load(dc.ExecuteReader(CommandBehavior.SingleRow), LoadOption.OverwriteChanges)
                If ds.AccDocHeader.Count > counter Then
                    dc.CommandText = "SELECT * FROM AccDocItem WITH(NOLOCK) WHERE HeaderID=" & ds.AccDocHeader(ds.AccDocHeader.Count - 1).ID
                    ds.AccDocItem.Load(dc.ExecuteReader(CommandBehavior.Default), LoadOption.OverwriteChanges)

                    Return ds.AccDocHeader(ds.AccDocHeader.Count - 1).ID
                Else
                    Return Nothing
                End If
            Finally
                CloseConn()
            End Try
        End Using
    End Function

    ''' <summary>
    ''' Loads the documents for the given items and every invoice tied to them, either directly by
    ''' DocItemID or through a truck, along with those invoices' trucks and view rows. DocItemIDs
    ''' must be a parenthesised list. When TransIsMyOwn is True it always starts a new transaction,
    ''' as FillByID does with Lock, and leaves the connection open afterwards, though no invoice row
    ''' is written.
    ''' </summary>
    Public Sub FillByDocItemIDs(ByVal DocItemIDs As String, ByVal ds As AccWinData.dsDoc)
        Using dc As New SqlCommand(String.Empty, myConnection)
            dc.CommandTimeout = dc.Connection.ConnectionTimeout

            If TransIsMyOwn Then
                If LockTrans IsNot Nothing Then
                    LockTrans.Rollback()
                    LockTrans.Dispose()
                    LockTrans = Nothing
                End If
                If (myConnection.State = ConnectionState.Open) Then myConnection.Close()
                myConnection.Open()
                LockTrans = myConnection.BeginTransaction(IsolationLevel.ReadCommitted)
                dc.Transaction = LockTrans
            Else
                If OpenConn() Then
                    dc.Transaction = LockTrans
                End If
            End If


            Try
            ds.EnforceConstraints = False
            If TransIsMyOwn Then
                ds.AccSellFactorTrucksView.Clear()
                ds.AccSellFactorTrucks.Clear()
                ds.AccSellFactor.Clear()
                ds.AccDocItem.Clear()
                ds.AccDocHeader.Clear()
            End If

            dc.CommandText = "SELECT * FROM AccDocHeader WITH(NOLOCK) WHERE ID IN (SELECT HeaderID FROM AccDocItem WITH(NOLOCK) WHERE ID IN " & DocItemIDs & ")"
            ds.AccDocHeader.Load(dc.ExecuteReader, LoadOption.OverwriteChanges)

            dc.CommandText = "SELECT * FROM AccDocItem WITH(NOLOCK) WHERE ID IN " & DocItemIDs
            ds.AccDocItem.Load(dc.ExecuteReader, LoadOption.OverwriteChanges)

            dc.CommandText = "SELECT * FROM AccSellFactor WITH(NOLOCK) WHERE DocItemID in " & DocItemIDs & " OR ID in (SELECT SellFactorID FROM AccSellFactorTrucks WITH(NOLOCK) WHERE DocItemID in " & DocItemIDs & ")"
            ds.AccSellFactor.Load(dc.ExecuteReader(CommandBehavior.SequentialAccess), LoadOption.OverwriteChanges)

            dc.CommandText = "SELECT * FROM AccSellFactorTrucks WITH(NOLOCK) WHERE SellFactorID in (SELECT ID FROM AccSellFactor WITH(NOLOCK) WHERE DocItemID in " & DocItemIDs & " OR ID in (SELECT SellFactorID FROM AccSellFactorTrucks WITH(NOLOCK) WHERE DocItemID in " & DocItemIDs & "))"
            ds.AccSellFactorTrucks.Load(dc.ExecuteReader(CommandBehavior.SequentialAccess), LoadOption.OverwriteChanges)

            dc.CommandText = "SELECT * FROM AccSellFactorTrucksView WITH(NOLOCK) WHERE SellFactorID in (SELECT ID FROM AccSellFactor WITH(NOLOCK) WHERE DocItemID in " & DocItemIDs & " OR ID in (SELECT SellFactorID FROM AccSellFactorTrucks WITH(NOLOCK) WHERE DocItemID in " & DocItemIDs & "))"
            ds.AccSellFactorTrucksView.Load(dc.ExecuteReader(CommandBehavior.SequentialAccess), LoadOption.OverwriteChanges)

            SharedData.FillZeroIDs(ds, dc)

            ' Unlike FillByID, a constraint failure here is not caught, so it leaves the method as
            ' an exception.
            ds.EnforceConstraints = True
            Finally
                If Not TransIsMyOwn Then CloseConn()
            End Try
            For Each row In ds.AccSellFactorTrucks
                If row.IsDocHeaderIDNull Then row.DocHeaderID = 0
            Next
        End Using
    End Sub

End Class
