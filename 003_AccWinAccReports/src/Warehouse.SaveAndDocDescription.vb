' Saves warehouse documents (headers, details and deliveries) together with their linked
' accounting header and items, and builds the description text for accounting entries. Save and
' SaveWareCount either start a transaction in LockTrans or join one that is already pending. They
' bind every adapter they use to that transaction and commit and close only when TransIsMyOwn or
' CloseTrans is set. The GenerateDocDescription overloads either fill a configured template or
' assemble a summary line. They take the form label from WareFormName and cap the text at 2000
' characters before the final Language.StandardText pass.
Imports AccWin.AccTools
Imports AccWin.AccTools.Common
Imports AccWin.AccTools.SharedData
Imports AccWinData
Imports FenletorLib
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Data.SqlClient
Imports System.Text

Partial Public Class Warehouse
    Implements IDisposable

#Region "Documents"

    ''' <summary>
    ''' Returns True when there is nothing to save or the save succeeds, and False after showing a
    ''' message otherwise. Deleted selects the child-first write order, Silent suppresses the
    ''' numbering message, and CloseTrans forces commit and cleanup even on a joined transaction.
    ''' </summary>
    Public Function Save(ByVal ds As dsDoc, ByVal Deleted As Boolean, Optional ByVal CloseTrans As Boolean = False, Optional ByVal Silent As Boolean = False) As Boolean
        ' An empty header table counts as success, so callers can call Save unconditionally.
        If ds.AccWarehouse.Count <= 0 Then Return True
        ' With no pending transaction the method opens the connection and owns a new transaction;
        ' otherwise it joins the caller's transaction, but that transaction's connection must
        ' still be open.
        If LockTrans Is Nothing Then
            OpenConn()
            LockTrans = myConnection.BeginTransaction(IsolationLevel.ReadCommitted)
        ElseIf myConnection.State <> ConnectionState.Open Then
            AzMsgBox.Show("ارتباط با بانک اطلاعاتی وجود ندارد", "خطای داخلی")
            Return False
        End If
        ' SqlClient rejects commands on a connection with a pending local transaction unless the
        ' command carries that transaction, so every adapter used below gets both the transaction
        ' and the connection.
        Common.SetDataAdapterTransaction(daWarehouse, LockTrans)
        Common.SetDataAdapterTransaction(daWarehouseDetails, LockTrans)
        Common.SetDataAdapterTransaction(daWarehouseDelivery, LockTrans)
        Common.SetDataAdapterTransaction(daDocHeader, LockTrans)
        Common.SetDataAdapterTransaction(daDocItem, LockTrans)
        SharedData.SetConnection(daWarehouse, myConnection)
        SharedData.SetConnection(daWarehouseDetails, myConnection)
        SharedData.SetConnection(daWarehouseDelivery, myConnection)
        SharedData.SetConnection(daDocHeader, myConnection)
        SharedData.SetConnection(daDocItem, myConnection)
        ' CheckNum stays -1 unless a new header is numbered below, which keeps edits from showing
        ' the numbering message.
        Dim CheckNum As Integer = -1
        Dim WantedNumber As Integer
        ' The number is read only when not deleting, because current values of a deleted DataRow
        ' cannot be read.
        If Not Deleted Then WantedNumber = ds.AccWarehouse(0).Number
        Try
            If Deleted Then
                ' Deletes remove deliveries and details before the warehouse header, so child rows
                ' go before the row they belong to.
                daWarehouseDelivery.Update(ds.AccWarehouseDelivery)
                daWarehouseDetails.Update(ds.AccWarehouseDetails)
                daWarehouse.Update(ds.AccWarehouse)
                daDocHeader.Update(ds.AccDocHeader)
                daDocItem.Update(ds.AccDocItem)
            Else
                ' Only a newly added header is renumbered. If GetIDByNumber finds a document with
                ' this number for the same InOROut and WarehouseID, the next free number is taken.
                ' For example, wanted 15 is taken and GetLastNumber returns 42, so the row gets 43
                ' and CheckNum = 43.
                If ds.AccWarehouse(0).RowState = DataRowState.Added Then
                    'new row. renumber if needed
                    If GetIDByNumber(WantedNumber, ds.AccWarehouse(0).InOROut, ds.AccWarehouse(0).WarehouseID) > 0 Then
                        'find a free number
                        CheckNum = GetLastNumber() + 1
                        ds.AccWarehouse(0).Number = CheckNum
                    Else
                        'free
                        CheckNum = WantedNumber
                    End If
                End If

                ' Inserts and updates run in the reverse of the delete order: accounting header
                ' and items first, then warehouse header, details and deliveries.
                daDocHeader.Update(ds.AccDocHeader)
                daDocItem.Update(ds.AccDocItem)
                daWarehouse.Update(ds.AccWarehouse)
                daWarehouseDetails.Update(ds.AccWarehouseDetails)
                daWarehouseDelivery.Update(ds.AccWarehouseDelivery)
            End If
            ' A joined transaction is left uncommitted here so the caller can commit or roll back
            ' the whole unit of work.
            If TransIsMyOwn OrElse CloseTrans Then
                LockTrans.Commit()
            End If
            Document.UpdateRelationTableIDs(ds)
            Try
                ' No adapter writes this view table; accepting its changes clears pending row
                ' states, and any failure is swallowed so that a completed save is not reported as
                ' failed.
                ds.ViwAccWarehouseDetails.AcceptChanges()
            Catch ex As Exception
            End Try
            ' Removes accounting items with RelationTable 9 and a positive RelationID whose
            ' RelationTableID no longer matches any warehouse detail ID. The count query runs
            ' first so the delete is issued only when such rows exist. The table hints read
            ' without waiting on locks held by others.
            If Not Deleted AndAlso ExecuteScriptN("select COUNT(*) from  AccDocItem With(nolock) where RelationID > 0 And RelationTable= 9 And Not RelationTableID In (Select ID from AccWarehouseDetails With(Readpast))") > 0 Then
                ExecuteScript("Delete AccDocItem where ID in (Select ID from AccDocItem with(nolock) where RelationID > 0 and RelationTable=9 and not RelationTableID in (select ID from AccWarehouseDetails with(Readpast)))")
            End If
            If Not Deleted AndAlso Not Silent Then
                Dim tmMsg As New TimeMessage
                ' CheckNum equals WantedNumber only when the wanted number was free, and then just
                ' that number is shown. A renumbered row has a different positive CheckNum, so
                ' both numbers are shown; edits keep -1 and show nothing.
                If CheckNum = WantedNumber Then
                    tmMsg.Show(AccToolsSettings.WaitMessageTime, "شماره جدید: <RED>" & WantedNumber & "</RED>")
                ElseIf CheckNum > 0 Then
                    tmMsg.Show(AccToolsSettings.WaitMessageTime, "شماره " & WantedNumber & " وجود داشت." & vbCrLf & " شماره «" & "<RED> " & CheckNum & "</RED>" & " » ایجاد گردید.")
                End If
            End If
            Return True
        Catch ex As SqlException When ex.Number = -2
            Common.ReportErrors(ex)
            AzExceptionShow.Show(ex, , "این حواله توسط فرد دیگری اصلاح شده است." & vbCrLf & "لطفاً جهت انجام اصلاحات لازم، این مورد را گزارش نمایید.")
            Return False
        Catch ex As Exception
            ' SqlTransaction.Connection becomes Nothing once the transaction has completed, and
            ' Rollback would then throw, so the check guards errors raised after the commit.
            If LockTrans.Connection IsNot Nothing Then LockTrans.Rollback()
            AzExceptionShow.Show(ex, "خطای ذخیره")
            Common.ReportErrors(ex)
            Return False
        Finally
            ' Only an owned or explicitly closed transaction is disposed. Clearing LockTrans makes
            ' the next Save open a fresh one; a joined transaction stays open for its owner.
            If TransIsMyOwn OrElse CloseTrans Then
                LockTrans.Dispose()
                LockTrans = Nothing
                myConnection.Close()
            End If
            ' These resets run on every outcome, whether the transaction was owned or joined.
            SharedData.SetConnection(daWarehouse)
            SharedData.SetConnection(daWarehouseDetails)
            SharedData.SetConnection(daWarehouseDelivery)
        End Try
    End Function

    ''' <summary>
    ''' Uses the same own-or-join transaction pattern as Save for one adapter, but an empty
    ''' WareCount table returns False here and the connection is opened directly.
    ''' </summary>
    Public Function SaveWareCount(ByVal ds As dsReports2, Optional ByVal CloseTrans As Boolean = False) As Boolean
        If ds.WareCount.Count <= 0 Then Return False
        If LockTrans Is Nothing Then
            myConnection.Open()
            LockTrans = myConnection.BeginTransaction(IsolationLevel.ReadCommitted)
        ElseIf myConnection.State <> ConnectionState.Open Then
            AzMsgBox.Show("ارتباط با بانک اطلاعاتی وجود ندارد", "خطای داخلی")
            Return False
        End If
        Common.SetDataAdapterTransaction(daWareCount, LockTrans)
        SharedData.SetConnection(daWareCount, myConnection)
        Try
            daWareCount.Update(ds.WareCount)
            ' Unlike in Save, a failure while accepting view changes is not swallowed; it reaches
            ' the general handler and rolls the transaction back.
            ds.ViwAccWarehouseDetails.AcceptChanges()
            If TransIsMyOwn OrElse CloseTrans Then
                LockTrans.Commit()
            End If
            Return True
        Catch ex As SqlException When ex.Number = -2
            Common.ReportErrors(ex)
            AzExceptionShow.Show(ex, , "این حواله توسط فرد دیگری اصلاح شده است." & vbCrLf & "لطفاً جهت انجام اصلاحات لازم، این مورد را گزارش نمایید.")
            Return False
        Catch ex As Exception
            LockTrans.Rollback()
            AzExceptionShow.Show(ex, "خطای ذخیره")
            Common.ReportErrors(ex)
            Return False
        Finally
            If TransIsMyOwn OrElse CloseTrans Then
                LockTrans.Dispose()
                LockTrans = Nothing
                myConnection.Close()
            End If
            SharedData.SetConnection(daWareCount)
        End Try
    End Function

    ''' <summary>
    ''' Maps a type code to a label. Codes 100–119 index WareFormNames at code minus 100, codes 1000
    ''' and up at code minus 1000, and smaller codes index it directly. For example, 1003 and 103
    ''' both give WareFormNames(3). Codes 120 and 121 reach their fixed labels only when the direct
    ''' index is out of range; anything else gets the fallback label.
    ''' </summary>
    Public Shared ReadOnly Property WareFormName(ByVal Type As AccTypes.WarehouseType) As String
        Get
            If Type >= 100 AndAlso Type < 120 Then
                Return WareFormNames(Type - 100)
            ElseIf Type >= 1000 Then
                Return WareFormNames(Type - 1000)
            ElseIf Type < WareFormNames.Length Then
                Return WareFormNames(Type)
            ElseIf Type = 120 Then
                Return "حواله انتقال به"
            ElseIf Type = 121 Then
                Return "برگشت از فروش"
            Else
                If Type >= 1000 Then
                    Return WareFormName(Type - 1000)
                Else
                    Return "فرم نامشخص"
                End If
            End If
        End Get
    End Property

    ''' <summary>
    ''' Builds one detail's description from DetailInText for the listed receipt-type forms, or
    ''' DetailOutText otherwise, replacing placeholder tokens with values from the detail row, its
    ''' parent header and its first view row. At least one ViwAccWarehouseDetails row must exist,
    ''' because index 0 is read unconditionally.
    ''' </summary>
    Public Function GenerateDocDescription(ByVal tr As dsDoc.AccWarehouseDetailsRow, ByVal Type As AccTypes.WarehouseType) As String
        Select Case Type
            Case AccTypes.WarehouseType.ResidKala, AccTypes.WarehouseType.EntghalBeAnbar, AccTypes.WarehouseType.BargashtAzMasraf, AccTypes.WarehouseType.BargashtAmaniMaNazdDigaran, AccTypes.WarehouseType.ResidTolidKala, AccTypes.WarehouseType.FirstMojodi, AccTypes.WarehouseType.BargashtAzForoshKala, AccTypes.WarehouseType.ResidAmaniKala
                GenerateDocDescription = AppConfig.Warehouse.DetailInText
            Case Else
                GenerateDocDescription = AppConfig.Warehouse.DetailOutText
        End Select
        ' Numeric values are rounded to the digits ActualPrecision returns for the value and the
        ' configured Decimals.
        GenerateDocDescription = GenerateDocDescription.Replace(Language.StandardText("«مقدار»"), System.Math.Round(tr.Request, ActualPrecision(tr.Request, AppConfig.Warehouse.Decimals)))
        If Not tr.GetViwAccWarehouseDetailsRows(0).IsUnitNameNull Then
            GenerateDocDescription = GenerateDocDescription.Replace(Language.StandardText("«واحد»"), tr.GetViwAccWarehouseDetailsRows(0).UnitName)
        Else
            GenerateDocDescription = GenerateDocDescription.Replace(Language.StandardText("«واحد»"), "")
        End If
        ' Second-quantity and second-unit tokens are replaced in both forms Language.StandardText
        ' produces (with and without the True flag). When the value is null they are blanked, so
        ' no raw token stays in the text.
        If Not tr.IsValue2Null Then
            GenerateDocDescription = GenerateDocDescription.Replace(Language.StandardText("«مقدار2»", True), Math.Round(tr.Value2, ActualPrecision(tr.Value2, AppConfig.Warehouse.Decimals)))
            GenerateDocDescription = GenerateDocDescription.Replace(Language.StandardText("«مقدار2»"), Math.Round(tr.Value2, ActualPrecision(tr.Value2, AppConfig.Warehouse.Decimals)))
        Else
            GenerateDocDescription = GenerateDocDescription.Replace(Language.StandardText("«مقدار2»", True), "")
            GenerateDocDescription = GenerateDocDescription.Replace(Language.StandardText("«مقدار2»"), "")
        End If

        If Not tr.GetViwAccWarehouseDetailsRows(0).IsUnit2NameNull Then
            GenerateDocDescription = GenerateDocDescription.Replace(Language.StandardText("«واحد2»", True), tr.GetViwAccWarehouseDetailsRows(0).Unit2Name)
            GenerateDocDescription = GenerateDocDescription.Replace(Language.StandardText("«واحد2»"), tr.GetViwAccWarehouseDetailsRows(0).Unit2Name)
        Else
            GenerateDocDescription = GenerateDocDescription.Replace(Language.StandardText("«واحد2»", True), "")
            GenerateDocDescription = GenerateDocDescription.Replace(Language.StandardText("«واحد2»"), "")
        End If

        ' One product token takes the full OrderTitle and the other takes GetShortAccountName of
        ' it.
        GenerateDocDescription = GenerateDocDescription.Replace(Language.StandardText("«کالا-»"), tr.GetViwAccWarehouseDetailsRows(0).OrderTitle)
        GenerateDocDescription = GenerateDocDescription.Replace(Language.StandardText("«کالا»"), GetShortAccountName(tr.GetViwAccWarehouseDetailsRows(0).OrderTitle))

        GenerateDocDescription = GenerateDocDescription.Replace(Language.StandardText("«فی»"), System.Math.Round(tr.NetPrice, ActualPrecision(tr.NetPrice, AppConfig.Warehouse.Decimals)))
        GenerateDocDescription = GenerateDocDescription.Replace(Language.StandardText("«نوع فرم»"), WareFormName(Type))
        GenerateDocDescription = GenerateDocDescription.Replace(Language.StandardText("«شماره»"), tr.AccWarehouseRow.Number)
        ' Both spellings of the date token receive the same value, with "-" as separator; the
        ' second argument flips RevDate when ChangeDigitShapes is off.
        GenerateDocDescription = GenerateDocDescription.Replace(Language.StandardText("«تاریخ»"), New PersianDate(tr.AccWarehouseRow._Date).Value(AppConfig.Company.TarikhShamsi, IIf(AppConfig.Global.ChangeDigitShapes, AppConfig.Global.RevDate, Not AppConfig.Global.RevDate), Not AppConfig.Company.TarikhBaGharn, "-"))
        GenerateDocDescription = GenerateDocDescription.Replace(Language.StandardText("«تاريخ»"), New PersianDate(tr.AccWarehouseRow._Date).Value(AppConfig.Company.TarikhShamsi, IIf(AppConfig.Global.ChangeDigitShapes, AppConfig.Global.RevDate, Not AppConfig.Global.RevDate), Not AppConfig.Company.TarikhBaGharn, "-"))
        GenerateDocDescription = GenerateDocDescription.Replace(Language.StandardText("«شماره انبار»"), CStr(tr.AccWarehouseRow.WarehouseID))
        GenerateDocDescription = GenerateDocDescription.Replace(Language.StandardText("«توضیحات»"), tr.AccWarehouseRow.Description.Trim)
        GenerateDocDescription = GenerateDocDescription.Replace(Language.StandardText("«توضیحات کالا»"), tr.Description.Trim)
        GenerateDocDescription = GenerateDocDescription.Replace(Language.StandardText("«هزینه حمل»"), Math.Round(tr.Haml, ActualPrecision(tr.Haml, AppConfig.Warehouse.Decimals)))
        GenerateDocDescription = GenerateDocDescription.Replace(Language.StandardText("«تخفیف»"), Math.Round(tr.Takhfif, ActualPrecision(tr.Takhfif, AppConfig.Warehouse.Decimals)))
        ' A positive Time gets a fixed suffix; zero or a negative value blanks the token.
        If tr.Time > 0 Then
            GenerateDocDescription = GenerateDocDescription.Replace(Language.StandardText("«مدت»"), tr.Time.ToString & " روزه")
        Else
            GenerateDocDescription = GenerateDocDescription.Replace(Language.StandardText("«مدت»"), "")
        End If
        ' Production and expiry dates fill two tokens each: a PersianDate value built with True as
        ' its first argument instead of TarikhShamsi, and a yyyy/MM/dd string whose "/" follows
        ' the current culture's date separator. A null date blanks both tokens.
        If tr.IsPrdDateNull Then
            GenerateDocDescription = GenerateDocDescription.Replace(Language.StandardText("«تاریخ تولید»"), "")
            GenerateDocDescription = GenerateDocDescription.Replace(Language.StandardText("«تاریخ تولید میلادی»"), "")
        Else
            GenerateDocDescription = GenerateDocDescription.Replace(Language.StandardText("«تاریخ تولید»"), New PersianDate(tr.PrdDate).Value(True, AppConfig.Global.RevDate, Not AppConfig.Company.TarikhBaGharn, "-"))
            GenerateDocDescription = GenerateDocDescription.Replace(Language.StandardText("«تاریخ تولید میلادی»"), tr.PrdDate.ToString("yyyy/MM/dd"))
        End If
        If tr.IsExpDateNull Then
            GenerateDocDescription = GenerateDocDescription.Replace(Language.StandardText("«تاریخ انقضاء»"), "")
            GenerateDocDescription = GenerateDocDescription.Replace(Language.StandardText("«تاریخ انقضاء میلادی»"), "")
        Else
            GenerateDocDescription = GenerateDocDescription.Replace(Language.StandardText("«تاریخ انقضاء»"), New PersianDate(tr.ExpDate).Value(True, AppConfig.Global.RevDate, Not AppConfig.Company.TarikhBaGharn, "-"))
            GenerateDocDescription = GenerateDocDescription.Replace(Language.StandardText("«تاریخ انقضاء میلادی»"), tr.ExpDate.ToString("yyyy/MM/dd"))
        End If
        ' The text is cut to its first 2000 characters; for example, a 2350-character result keeps
        ' characters 0–1999.
        Dim l As Integer = GenerateDocDescription.Length
        If l > 2000 Then l = 2000
        Return Language.StandardText(GenerateDocDescription.Substring(0, l), , AppConfig.Global.ChangeDigitShapes)
    End Function

    ''' <summary>
    ''' Concatenates Start, the form label, number, date (with "/" separator) and warehouse ID, then
    ''' appends the trimmed header description with no separator. This overload applies no length
    ''' cap.
    ''' </summary>
    Public Function GenerateDocDescription(ByVal Row As dsDoc.AccWarehouseRow, ByVal Type As AccTypes.WarehouseType, ByVal Start As String) As String
        GenerateDocDescription = Start & WareFormName(Type) & " شماره " & Row.Number & " تاریخ " & New PersianDate(Row._Date).Value(AppConfig.Company.TarikhShamsi, IIf(AppConfig.Global.ChangeDigitShapes, AppConfig.Global.RevDate, Not AppConfig.Global.RevDate), Not AppConfig.Company.TarikhBaGharn, "/") & " شماره انبار " & Row.WarehouseID
        If Row.Description.Trim.Length > 0 Then
            GenerateDocDescription &= Row.Description.Trim
        End If
        Return Language.StandardText(GenerateDocDescription, , AppConfig.Global.ChangeDigitShapes)
    End Function

    ''' <summary>
    ''' Fills TotalInText or TotalOutText using the same in/out split as the detail overload. Number
    ''' is converted to Decimal so that it rounds the same way as the other quantities.
    ''' </summary>
    Public Function GenerateDocDescription(ByVal Number As Integer, ByVal wr As dsDoc.AccWarehouseRow, ByVal Type As AccTypes.WarehouseType) As String
        Select Case Type
            Case AccTypes.WarehouseType.ResidKala, AccTypes.WarehouseType.EntghalBeAnbar, AccTypes.WarehouseType.BargashtAzMasraf, AccTypes.WarehouseType.BargashtAmaniMaNazdDigaran, AccTypes.WarehouseType.ResidTolidKala, AccTypes.WarehouseType.FirstMojodi, AccTypes.WarehouseType.BargashtAzForoshKala, AccTypes.WarehouseType.ResidAmaniKala
                GenerateDocDescription = AppConfig.Warehouse.TotalInText
            Case Else
                GenerateDocDescription = AppConfig.Warehouse.TotalOutText
        End Select

        GenerateDocDescription = GenerateDocDescription.Replace(Language.StandardText("«تعداد»"), System.Math.Round(CDec(Number), ActualPrecision(CDec(Number), AppConfig.Warehouse.Decimals)))
        GenerateDocDescription = GenerateDocDescription.Replace(Language.StandardText("«نوع فرم»"), WareFormName(Type))
        GenerateDocDescription = GenerateDocDescription.Replace(Language.StandardText("«شماره»"), wr.Number)
        GenerateDocDescription = GenerateDocDescription.Replace(Language.StandardText("«تاریخ»"), New PersianDate(wr._Date).Value(AppConfig.Company.TarikhShamsi, IIf(AppConfig.Global.ChangeDigitShapes, AppConfig.Global.RevDate, Not AppConfig.Global.RevDate), Not AppConfig.Company.TarikhBaGharn, "-"))
        GenerateDocDescription = GenerateDocDescription.Replace(Language.StandardText("«تاريخ»"), New PersianDate(wr._Date).Value(AppConfig.Company.TarikhShamsi, IIf(AppConfig.Global.ChangeDigitShapes, AppConfig.Global.RevDate, Not AppConfig.Global.RevDate), Not AppConfig.Company.TarikhBaGharn, "-"))

        GenerateDocDescription = GenerateDocDescription.Replace(Language.StandardText("«شماره انبار»"), CStr(wr.WarehouseID))
        GenerateDocDescription = GenerateDocDescription.Replace(Language.StandardText("«توضیحات»"), wr.Description.Trim)
        Dim l As Integer = GenerateDocDescription.Length
        If l > 2000 Then l = 2000
        Return Language.StandardText(GenerateDocDescription.Substring(0, l), , AppConfig.Global.ChangeDigitShapes)
    End Function

    ''' <summary>
    ''' Summarises all detail rows in one line. Totalprice is ByRef and is only added to, so callers
    ''' needing a fresh total must pass 0.
    ''' </summary>
    Public Function GenerateDocDescription(ByVal MainRow As dsDoc.AccWarehouseRow, ByRef Totalprice As Decimal, ByVal Type As AccTypes.WarehouseType) As String
        Dim Sb As New StringBuilder(10000)
        Dim Unit As String = ""
        Dim Sharh As String = ""
        Dim UnitPrice As Decimal = 0
        Dim Number As Decimal = 0
        For Each Row As dsDoc.AccWarehouseDetailsRow In MainRow.GetAccWarehouseDetailsRows()
            Dim r As dsDoc.ViwAccWarehouseDetailsRow = Row.GetViwAccWarehouseDetailsRows(0)
            ' Unit, product and price each keep the first value seen and switch to a "mixed"
            ' marker when a later row differs. Null units are skipped, and once a marker is set it
            ' stays.
            If Not r.IsUnitNameNull AndAlso Unit <> r.UnitName Then
                If Unit = "" Then
                    Unit = r.UnitName
                Else
                    Unit = "«واحدهای مختلف»"
                End If
            End If
            If Sharh <> r.OrderTitle Then
                If Sharh = "" Then
                    Sharh = r.OrderTitle
                Else
                    Sharh = "«کالاهای مختلف»"
                End If
            End If
            ' For price, 0 means "not yet set" and -1 means mixed. For example, prices 500, 500
            ' give 500 and 500, 600 give -1. Leading zero prices are ignored, so 0, 500 gives 500,
            ' while 500, 0 gives -1.
            If UnitPrice <> r.NetPrice Then
                If UnitPrice = 0 Then
                    UnitPrice = r.NetPrice
                Else
                    UnitPrice = -1
                End If
            End If
            Totalprice += Row.TotalPrice
            Number += Row.Request
        Next
        Sb.Append("بابت ")
        Sb.Append(System.Math.Round(Number, ActualPrecision(Number, AppConfig.Warehouse.Decimals)))
        Sb.Append(" ")
        Sb.Append(Unit)
        Sb.Append(" ")
        Sb.Append(Sharh)
        Sb.Append(" فی ")
        ' A non-negative UnitPrice is printed. With no rows or only zero prices it prints 0; -1
        ' prints the mixed-price marker.
        If UnitPrice >= 0 Then
            Sb.Append(System.Math.Round(UnitPrice, ActualPrecision(UnitPrice, AppConfig.Warehouse.Decimals)))
        Else
            Sb.Append("«چند فی»")
        End If
        Sb.Append(" " & WareFormName(Type) & " شماره ")
        Sb.Append(MainRow.Number)
        Sb.Append(" تاریخ ")
        Sb.Append(New PersianDate(MainRow._Date).Value(AppConfig.Company.TarikhShamsi, IIf(AppConfig.Global.ChangeDigitShapes, AppConfig.Global.RevDate, Not AppConfig.Global.RevDate), Not AppConfig.Company.TarikhBaGharn, "/"))
        ' The direction word before the warehouse ID uses the same receipt-type list as the
        ' templates.
        Select Case Type
            Case AccTypes.WarehouseType.ResidKala, AccTypes.WarehouseType.EntghalBeAnbar, AccTypes.WarehouseType.BargashtAzMasraf, AccTypes.WarehouseType.BargashtAmaniMaNazdDigaran, AccTypes.WarehouseType.ResidTolidKala, AccTypes.WarehouseType.FirstMojodi, AccTypes.WarehouseType.BargashtAzForoshKala, AccTypes.WarehouseType.ResidAmaniKala
                Sb.Append(" به ")
            Case Else
                Sb.Append(" از ")
        End Select
        Sb.Append(" انبار ")
        Sb.Append(MainRow.WarehouseID)
        Sb.Append(" ")
        Sb.Append(MainRow.Description.Trim)
        ' Same 2000-character cap as the template overloads, applied to the builder before
        ' conversion.
        Dim l As Integer = Sb.Length
        If l > 2000 Then l = 2000
        Return Language.StandardText(Sb.ToString(0, l), , AppConfig.Global.ChangeDigitShapes)
    End Function

#End Region

End Class
