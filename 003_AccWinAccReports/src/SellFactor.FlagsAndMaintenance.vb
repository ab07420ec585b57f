' Standardizes stored text across the sell factor, accounting document, cheque and warehouse
' tables, and wraps three stored procedures for sell factor maintenance. StandardTexts loads those
' tables whole into one dsDoc dataset, runs each listed text field through
' Language.ReversNumFromStandardText and then Language.StandardText, and writes the changed rows
' back through the shared data adapters on its own connection. DeleteFull, GetValueList and
' CheckTruckDupplicate share SharedData.MainConnection. Each opens it only if it is closed, and
' closes it afterwards only if it opened it, so a caller that already holds it open keeps it open.
' Two flag enums describe form and truck state as bit sets.
Option Explicit On
Option Strict On
Option Infer Off

Imports System.Data.SqlClient
Imports AccWin.AccTools
Imports FenletorLib
Imports AccWinData
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports ComponentFactory.Krypton.Toolkit
Imports FenletorTools
Imports Tools

Partial Public Class SellFactor
    Implements IDisposable

    ''' <summary>
    ''' Bit set whose members are powers of two, so they combine with Or and are tested with And;
    ''' for example FactorGenerated Or DocGenerated gives 1 + 16 = 17.
    ''' </summary>
    <Flags()>
    Public Enum FormFlags
        ''' <summary>
        ''' None is zero, so (flags And None) is always zero; check for it by equality instead.
        ''' </summary>
        None = 0
        FactorGenerated = 1 << 0 'Generated Factor Mode
        FactorDestinitionIsBuyer = 1 << 1 'If the destination is Anbar or Factor we should make transfer doc to customer
        FactorSellerIsFormSeller = 1 << 2 'The Seller of transfer is same as form seller
        ManualState = 1 << 3
        DocGenerated = 1 << 4
    End Enum

    ''' <summary>
    ''' Bit set for truck rows; DocDeleted has the value 2 (1 &lt;&lt; 1), so it is tested as (flags
    ''' And TruckFlags.DocDeleted) &lt;&gt; 0.
    ''' </summary>
    <Flags()>
    Public Enum TruckFlags
        None = 0
        DocDeleted = 1 << 1

    End Enum


    ''' <summary>
    ''' Shared, so it needs no form instance; it rewrites the listed text columns of every row in
    ''' these tables and saves only the rows it changed.
    ''' </summary>
    Public Shared Sub StandardTexts()
        Dim Sell As New AccWinData.dsDoc()

        ' This connection is separate from SharedData.MainConnection; it is opened once below and
        ' closed in the Finally block.
        Dim cn As SqlClient.SqlConnection = PublicValues.GetConnection(PublicValues.ScreenIDs.BuyBill)

        Dim STxt As String

        Using CMD As New SqlCommand("", cn)
            ' The command timeout is set to the connection's timeout value, and the same command
            ' is reused for every load below.
            CMD.CommandTimeout = CMD.Connection.ConnectionTimeout

            cn.Open()


            Try
                ' The tables are loaded one at a time; with constraints off, rows of a child table
                ' can be loaded without their parent rows raising constraint errors in dsDoc.
                Sell.EnforceConstraints = False

                'Bill

                CMD.CommandText = "SELECT * FROM AccDocHeader WITH (NOLOCK) order by Number"
                ' OverwriteChanges leaves the loaded rows Unchanged, with database values as both
                ' original and current. Only rows edited later become Modified and are sent by
                ' Update.
                Sell.AccDocHeader.Load(CMD.ExecuteReader, LoadOption.OverwriteChanges)

                CMD.CommandText = "SELECT * FROM AccDocItem WITH (NOLOCK) order by HeaderID"
                Sell.AccDocItem.Load(CMD.ExecuteReader, LoadOption.OverwriteChanges)

                CMD.CommandText = "SELECT * FROM AccSellFactor WITH (NOLOCK) order by Number"
                Sell.AccSellFactor.Load(CMD.ExecuteReader, LoadOption.OverwriteChanges)

                CMD.CommandText = "SELECT * FROM AccSellFactorTrucks WITH (NOLOCK) ORDER BY SellFactorID, ID"
                Sell.AccSellFactorTrucks.Load(CMD.ExecuteReader, LoadOption.OverwriteChanges)

                CMD.CommandText = "SELECT * FROM AccSellFactorAddress WITH (NOLOCK) "
                Sell.AccSellFactorAddress.Load(CMD.ExecuteReader, LoadOption.OverwriteChanges)

                CMD.CommandText = "SELECT * FROM AccSellFactorShip WITH (NOLOCK) ORDER BY ID"
                Sell.AccSellFactorShip.Load(CMD.ExecuteReader, LoadOption.OverwriteChanges)

                CMD.CommandText = "SELECT * FROM AccChequeInfo WITH (NOLOCK) ORDER BY ID"
                Sell.AccChequeInfo.Load(CMD.ExecuteReader, LoadOption.OverwriteChanges)

                CMD.CommandText = "SELECT * FROM AccChequeIn WITH (NOLOCK) ORDER BY ID"
                Sell.AccChequeIn.Load(CMD.ExecuteReader, LoadOption.OverwriteChanges)

                CMD.CommandText = "SELECT * FROM AccChequeOut WITH (NOLOCK) ORDER BY ID"
                Sell.AccChequeOut.Load(CMD.ExecuteReader, LoadOption.OverwriteChanges)

                CMD.CommandText = "SELECT * FROM AccWarehouse WITH (NOLOCK) ORDER BY ID"
                Sell.AccWarehouse.Load(CMD.ExecuteReader, LoadOption.OverwriteChanges)

                CMD.CommandText = "SELECT * FROM AccWarehouseDetails WITH (NOLOCK) ORDER BY ID"
                Sell.AccWarehouseDetails.Load(CMD.ExecuteReader, LoadOption.OverwriteChanges)

                ' For each field, ReversNumFromStandardText is applied first and StandardText
                ' second, using the global ChangeDigitShapes setting. The field is assigned only
                ' when the result differs, so rows whose text is already in standard form keep
                ' their loaded state.
                For Each R As dsDoc.AccSellFactorRow In Sell.AccSellFactor
                    STxt = Language.StandardText(Language.ReversNumFromStandardText(R.Source), False, SharedData.AppConfig.Global.ChangeDigitShapes)
                    If R.Source <> STxt Then
                        R.Source = STxt
                    End If
                    STxt = Language.StandardText(Language.ReversNumFromStandardText(R.City), False, SharedData.AppConfig.Global.ChangeDigitShapes)
                    If R.City <> STxt Then
                        R.City = STxt
                    End If
                    STxt = Language.StandardText(Language.ReversNumFromStandardText(R.DestCode), False, SharedData.AppConfig.Global.ChangeDigitShapes)
                    If R.DestCode <> STxt Then
                        R.DestCode = STxt
                    End If
                    STxt = Language.StandardText(Language.ReversNumFromStandardText(R.Tel), False, SharedData.AppConfig.Global.ChangeDigitShapes)
                    If R.Tel <> STxt Then
                        R.Tel = STxt
                    End If
                    STxt = Language.StandardText(Language.ReversNumFromStandardText(R.PostalCode), False, SharedData.AppConfig.Global.ChangeDigitShapes)
                    If R.PostalCode <> STxt Then
                        R.PostalCode = STxt
                    End If
                    STxt = Language.StandardText(Language.ReversNumFromStandardText(R.Address), False, SharedData.AppConfig.Global.ChangeDigitShapes)
                    If R.Address <> STxt Then
                        R.Address = STxt
                    End If
                    STxt = Language.StandardText(Language.ReversNumFromStandardText(R.Description), False, SharedData.AppConfig.Global.ChangeDigitShapes)
                    If R.Description <> STxt Then
                        R.Description = STxt
                    End If
                    ' Destination values that begin with "@ac" are skipped and keep their stored
                    ' text unchanged.
                    If Not R.Destination.StartsWith("@ac") Then
                        STxt = Language.StandardText(Language.ReversNumFromStandardText(R.Destination), False, SharedData.AppConfig.Global.ChangeDigitShapes)
                        If R.Destination <> STxt Then
                            R.Destination = STxt
                        End If
                    End If
                    STxt = Language.StandardText(Language.ReversNumFromStandardText(R.RequestText), False, SharedData.AppConfig.Global.ChangeDigitShapes)
                    If R.RequestText <> STxt Then
                        R.RequestText = STxt
                    End If
                Next

                ' Truck rows get the same round trip for TruckNo and TruckName.
                For Each R As dsDoc.AccSellFactorTrucksRow In Sell.AccSellFactorTrucks
                    STxt = Language.StandardText(Language.ReversNumFromStandardText(R.TruckNo), False, SharedData.AppConfig.Global.ChangeDigitShapes)
                    If R.TruckNo <> STxt Then
                        R.TruckNo = STxt
                    End If
                    STxt = Language.StandardText(Language.ReversNumFromStandardText(R.TruckName), False, SharedData.AppConfig.Global.ChangeDigitShapes)
                    If R.TruckName <> STxt Then
                        R.TruckName = STxt
                    End If
                Next

                ' Cheque info rows only have their Description standardized.
                For Each R As dsDoc.AccChequeInfoRow In Sell.AccChequeInfo
                    STxt = Language.StandardText(Language.ReversNumFromStandardText(R.Description), False, SharedData.AppConfig.Global.ChangeDigitShapes)
                    If R.Description <> STxt Then
                        R.Description = STxt
                    End If
                Next

                ' Incoming cheque rows have BankName and BankBranch standardized; AccChequeOut
                ' rows are loaded but have no field rewritten here.
                For Each R As dsDoc.AccChequeInRow In Sell.AccChequeIn
                    STxt = Language.StandardText(Language.ReversNumFromStandardText(R.BankName), False, SharedData.AppConfig.Global.ChangeDigitShapes)
                    If R.BankName <> STxt Then
                        R.BankName = STxt
                    End If
                    STxt = Language.StandardText(Language.ReversNumFromStandardText(R.BankBranch), False, SharedData.AppConfig.Global.ChangeDigitShapes)
                    If R.BankBranch <> STxt Then
                        R.BankBranch = STxt
                    End If
                Next

                ' Header and item rows of accounting documents have only Description standardized.
                For Each R As dsDoc.AccDocHeaderRow In Sell.AccDocHeader
                    STxt = Language.StandardText(Language.ReversNumFromStandardText(R.Description), False, SharedData.AppConfig.Global.ChangeDigitShapes)
                    If R.Description <> STxt Then
                        R.Description = STxt
                    End If
                Next

                For Each R As dsDoc.AccDocItemRow In Sell.AccDocItem
                    STxt = Language.StandardText(Language.ReversNumFromStandardText(R.Description), False, SharedData.AppConfig.Global.ChangeDigitShapes)
                    If R.Description <> STxt Then
                        R.Description = STxt
                    End If
                Next

                ' Ship rows are standardized on six text fields, using the same
                ' compare-then-assign rule.
                For Each R As dsDoc.AccSellFactorShipRow In Sell.AccSellFactorShip
                    STxt = Language.StandardText(Language.ReversNumFromStandardText(R.Keshti), False, SharedData.AppConfig.Global.ChangeDigitShapes)
                    If R.Keshti <> STxt Then
                        R.Keshti = STxt
                    End If
                    STxt = Language.StandardText(Language.ReversNumFromStandardText(R.Barbari), False, SharedData.AppConfig.Global.ChangeDigitShapes)
                    If R.Barbari <> STxt Then
                        R.Barbari = STxt
                    End If
                    STxt = Language.StandardText(Language.ReversNumFromStandardText(R.Anbar), False, SharedData.AppConfig.Global.ChangeDigitShapes)
                    If R.Anbar <> STxt Then
                        R.Anbar = STxt
                    End If
                    STxt = Language.StandardText(Language.ReversNumFromStandardText(R.Shomareh), False, SharedData.AppConfig.Global.ChangeDigitShapes)
                    If R.Shomareh <> STxt Then
                        R.Shomareh = STxt
                    End If
                    STxt = Language.StandardText(Language.ReversNumFromStandardText(R.Parvaneh), False, SharedData.AppConfig.Global.ChangeDigitShapes)
                    If R.Parvaneh <> STxt Then
                        R.Parvaneh = STxt
                    End If
                    STxt = Language.StandardText(Language.ReversNumFromStandardText(R.Description), False, SharedData.AppConfig.Global.ChangeDigitShapes)
                    If R.Description <> STxt Then
                        R.Description = STxt
                    End If
                Next

                For Each R As dsDoc.AccWarehouseRow In Sell.AccWarehouse
                Next

                ' Warehouse detail rows have SFKeshti, SFBarbari and SFMabda standardized.
                For Each R As dsDoc.AccWarehouseDetailsRow In Sell.AccWarehouseDetails
                    STxt = Language.StandardText(Language.ReversNumFromStandardText(R.SFKeshti), False, SharedData.AppConfig.Global.ChangeDigitShapes)
                    If R.SFKeshti <> STxt Then
                        R.SFKeshti = STxt
                    End If
                    STxt = Language.StandardText(Language.ReversNumFromStandardText(R.SFBarbari), False, SharedData.AppConfig.Global.ChangeDigitShapes)
                    If R.SFBarbari <> STxt Then
                        R.SFBarbari = STxt
                    End If
                    STxt = Language.StandardText(Language.ReversNumFromStandardText(R.SFMabda), False, SharedData.AppConfig.Global.ChangeDigitShapes)
                    If R.SFMabda <> STxt Then
                        R.SFMabda = STxt
                    End If
                Next

                ' For each adapter, the transaction is cleared and the connection is pointed at cn
                ' before Update. All writes therefore go through this method's open connection
                ' with no enclosing transaction. If one Update fails, tables updated before it
                ' stay written.
                Common.SetDataAdapterTransaction(SharedData.daDocHeader, Nothing)
                SharedData.SetConnection(SharedData.daDocHeader, cn)

                Common.SetDataAdapterTransaction(SharedData.daDocItem, Nothing)
                SharedData.SetConnection(SharedData.daDocItem, cn)

                Common.SetDataAdapterTransaction(SharedData.daSellFactor, Nothing)
                SharedData.SetConnection(SharedData.daSellFactor, cn)

                Common.SetDataAdapterTransaction(SharedData.daSellFactorTrucks, Nothing)
                SharedData.SetConnection(SharedData.daSellFactorTrucks, cn)

                Common.SetDataAdapterTransaction(SharedData.daSellFactorShip, Nothing)
                SharedData.SetConnection(SharedData.daSellFactorShip, cn)

                Common.SetDataAdapterTransaction(SharedData.daChequeInfo, Nothing)
                SharedData.SetConnection(SharedData.daChequeInfo, cn)

                Common.SetDataAdapterTransaction(SharedData.daChequeIn, Nothing)
                SharedData.SetConnection(SharedData.daChequeIn, cn)

                Common.SetDataAdapterTransaction(SharedData.daChequeOut, Nothing)
                SharedData.SetConnection(SharedData.daChequeOut, cn)

                Common.SetDataAdapterTransaction(SharedData.daWarehouse, Nothing)
                SharedData.SetConnection(SharedData.daWarehouse, cn)

                Common.SetDataAdapterTransaction(SharedData.daWarehouseDetails, Nothing)
                SharedData.SetConnection(SharedData.daWarehouseDetails, cn)

                ' Header tables are updated before their detail tables. Update sends only rows
                ' whose state changed, and here that means rows whose text was reassigned.
                SharedData.daDocHeader.Update(Sell.AccDocHeader)
                SharedData.daDocItem.Update(Sell.AccDocItem)

                SharedData.daSellFactor.Update(Sell.AccSellFactor)
                SharedData.daSellFactorTrucks.Update(Sell.AccSellFactorTrucks)
                SharedData.daSellFactorShip.Update(Sell.AccSellFactorShip)

                SharedData.daChequeInfo.Update(Sell.AccChequeInfo)
                SharedData.daChequeIn.Update(Sell.AccChequeIn)
                SharedData.daChequeOut.Update(Sell.AccChequeOut)

                SharedData.daWarehouse.Update(Sell.AccWarehouse)
                SharedData.daWarehouseDetails.Update(Sell.AccWarehouseDetails)

            Finally
                ' Closing in Finally releases the connection even when a load or an Update throws;
                ' the Using block disposes the command.
                cn.Close()
            End Try
        End Using

    End Sub


    ''' <summary>
    ''' Calls DeleteSellFactorAndRelations for one factor and turns the single scalar result into a
    ''' Boolean. If the procedure returns no row, ExecuteScalar yields Nothing and CBool gives
    ''' False; a DBNull result makes CBool throw InvalidCastException.
    ''' </summary>
    Public Function DeleteFull(FactorID As Long) As Boolean
        Using CMD As New SqlCommand("DeleteSellFactorAndRelations", SharedData.MainConnection)
            CMD.CommandTimeout = CMD.Connection.ConnectionTimeout


            ' Opened records whether this call opened the shared connection, so the Finally block
            ' closes it only in that case.
            Dim Opened As Boolean = False
            If SharedData.MainConnection.State = ConnectionState.Closed Then
                SharedData.MainConnection.Open()
                Opened = True
            End If
            Try
                CMD.CommandType = CommandType.StoredProcedure

                CMD.Parameters.Add("@SellFactorID", SqlDbType.BigInt)
                CMD.Parameters("@SellFactorID").Value = FactorID

                CMD.Parameters.Add("@OnlyRelation", SqlDbType.Bit)
                ' All three bit options, @OnlyRelation, @sNotWare and @sNotFactor, are sent as 0
                ' by this method.
                CMD.Parameters("@OnlyRelation").Value = 0

                CMD.Parameters.Add("@sNotWare", SqlDbType.Bit)
                CMD.Parameters("@sNotWare").Value = 0

                CMD.Parameters.Add("@sNotFactor", SqlDbType.Bit)
                CMD.Parameters("@sNotFactor").Value = 0

                Return CBool(CMD.ExecuteScalar)
            Finally
                If Opened Then
                    SharedData.MainConnection.Close()
                End If
            End Try
        End Using
    End Function

    Function GetValueList(ByVal CommandText As String) As String

        Using CMD As New SqlCommand("CreateIDList", SharedData.MainConnection)
            CMD.CommandTimeout = CMD.Connection.ConnectionTimeout
            Dim Opened As Boolean = False
            If SharedData.MainConnection.State = ConnectionState.Closed Then
                SharedData.MainConnection.Open()
                Opened = True
            End If
            Try
                CMD.CommandType = CommandType.StoredProcedure

                ' The parameter names begin with @@ and must match the procedure's declared names
                ' exactly.
                CMD.Parameters.Add("@@CMD", SqlDbType.NVarChar, 8000)
                CMD.Parameters("@@CMD").Value = CommandText

                ' An output size must be set for an NVarChar output; a result longer than 8000
                ' characters is cut to that size.
                CMD.Parameters.Add("@@RESULT", SqlDbType.NVarChar, 8000)
                CMD.Parameters("@@RESULT").Direction = ParameterDirection.Output

                CMD.ExecuteNonQuery()
                ' The output value can only be read after ExecuteNonQuery has completed.
                Return CStr(CMD.Parameters("@@RESULT").Value)
            Finally
                If Opened Then
                    SharedData.MainConnection.Close()
                End If
            End Try
        End Using
    End Function

    Function CheckTruckDupplicate(ByVal ExID As Long, ByVal TruckDate As Date, ByVal TruckNo As String, ByVal Weight As Decimal, Pack As Integer, ByVal Barname As String, ByVal Serial As String) As Boolean
        ' TruckNo is trimmed and then put through StandardText only, without
        ' ReversNumFromStandardText first. A Nothing TruckNo throws NullReferenceException at
        ' Trim.
        TruckNo = Language.StandardText(TruckNo.Trim, False, SharedData.AppConfig.Global.ChangeDigitShapes)
        ' Barname and Serial go only through ReversNumFromStandardText and are not trimmed, so
        ' surrounding spaces reach the procedure.
        Barname = Language.ReversNumFromStandardText(Barname)
        Serial = Language.ReversNumFromStandardText(Serial)

        Using CMD As New SqlCommand("CheckSellFactorTruckDupplicate", SharedData.MainConnection)
            CMD.CommandTimeout = CMD.Connection.ConnectionTimeout
            Dim Opened As Boolean = False
            If SharedData.MainConnection.State = ConnectionState.Closed Then
                SharedData.MainConnection.Open()
                Opened = True
            End If
            Try
                CMD.CommandType = CommandType.StoredProcedure

                CMD.Parameters.Add("@ExID", SqlDbType.BigInt)
                CMD.Parameters("@ExID").Value = ExID

                CMD.Parameters.Add("@TruckDate", SqlDbType.DateTime)
                CMD.Parameters("@TruckDate").Value = TruckDate

                CMD.Parameters.Add("@TruckNo", SqlDbType.NVarChar, 50)
                CMD.Parameters("@TruckNo").Value = TruckNo

                CMD.Parameters.Add("@Weight", SqlDbType.Decimal)
                CMD.Parameters("@Weight").Value = Weight

                CMD.Parameters.Add("@Pack", SqlDbType.Int)
                CMD.Parameters("@Pack").Value = Pack

                CMD.Parameters.Add("@Barname", SqlDbType.NVarChar, 50)
                CMD.Parameters("@Barname").Value = Barname

                CMD.Parameters.Add("@Serial", SqlDbType.NVarChar, 50)
                CMD.Parameters("@Serial").Value = Serial

                ' CBool maps 0 to False and any other integer to True; a DBNull output would make
                ' CBool throw InvalidCastException.
                CMD.Parameters.Add("@RESULT", SqlDbType.Int, 8)
                CMD.Parameters("@RESULT").Direction = ParameterDirection.Output


                ' The procedure is run for its output parameter only; any result set it returns is
                ' not read.
                CMD.ExecuteNonQuery()
                Return CBool(CMD.Parameters("@RESULT").Value)
            Finally
                If Opened Then
                    SharedData.MainConnection.Close()
                End If
            End Try
        End Using
    End Function

End Class
