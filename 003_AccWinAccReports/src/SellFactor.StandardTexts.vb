' Rewrites stored text into the standard form returned by Language.StandardText, and nearly every
' call passes the global ChangeDigitShapes setting. ConfigStandardTexts rewrites the invoice,
' company sell-factor and warehouse configuration strings in place and then saves the
' configuration. Each database routine opens its own connection, reads a whole table without
' locking, rewrites selected text columns row by row, and closes the connection in a Finally
' block. The MelliCards and AccFactor routines then send the edited rows back through shared data
' adapters, which are first bound to the same open connection.
Imports System.Net.Mail
Imports System.Windows.Forms
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Runtime.InteropServices
Imports CrystalDecisions.ReportSource
Imports Telerik.WinControls.UI
Imports System.Data.SqlClient
Imports CrystalDecisions.Windows.Forms
Imports System.Security.Cryptography

Imports FenletorLib
Imports AccWinData
Imports AccWin.AccTools

Partial Public Class SellFactor
    Implements IDisposable

#Region "Standard Texts"

    ''' <summary>
    ''' Works on the live shared configuration object. Each property is read and written back inside
    ''' the With blocks, and nothing is persisted until the Save call at the end.
    ''' </summary>
    Public Shared Sub ConfigStandardTexts()
        With SharedData.AppConfig.Factor
            .BuyerSign = Language.StandardText(.BuyerSign, , SharedData.AppConfig.Global.ChangeDigitShapes)
            .FactorDiscription = Language.StandardText(.FactorDiscription, , SharedData.AppConfig.Global.ChangeDigitShapes)
            .FactorName = Language.StandardText(.FactorName, , SharedData.AppConfig.Global.ChangeDigitShapes)
            .PishDiscription = Language.StandardText(.PishDiscription, , SharedData.AppConfig.Global.ChangeDigitShapes)
            .ReturnDiscription = Language.StandardText(.ReturnDiscription, , SharedData.AppConfig.Global.ChangeDigitShapes)
            .PishFactorName = Language.StandardText(.PishFactorName, , SharedData.AppConfig.Global.ChangeDigitShapes)
            .FactorReturnName = Language.StandardText(.FactorReturnName, , SharedData.AppConfig.Global.ChangeDigitShapes)
            .FactorGheiRasmiName = Language.StandardText(.FactorGheiRasmiName, , SharedData.AppConfig.Global.ChangeDigitShapes)
            .BuyerEmailName = Language.StandardText(.BuyerEmailName, , SharedData.AppConfig.Global.ChangeDigitShapes)
            .BuyerSiteName = Language.StandardText(.BuyerSiteName, , SharedData.AppConfig.Global.ChangeDigitShapes)
            .SellerEmailName = Language.StandardText(.SellerEmailName, , SharedData.AppConfig.Global.ChangeDigitShapes)
            .SellerSiteName = Language.StandardText(.SellerSiteName, , SharedData.AppConfig.Global.ChangeDigitShapes)
            .SellerName = Language.StandardText(.SellerName, , SharedData.AppConfig.Global.ChangeDigitShapes)
            .SellerSign = Language.StandardText(.SellerSign, , SharedData.AppConfig.Global.ChangeDigitShapes)
            .ZowjText = Language.StandardText(.ZowjText, , SharedData.AppConfig.Global.ChangeDigitShapes)
            .DimentionText = Language.StandardText(.DimentionText, , SharedData.AppConfig.Global.ChangeDigitShapes)
            .MainUnitText = Language.StandardText(.MainUnitText, , SharedData.AppConfig.Global.ChangeDigitShapes)
            .WidthText = Language.StandardText(.WidthText, , SharedData.AppConfig.Global.ChangeDigitShapes)
            .HeightText = Language.StandardText(.HeightText, , SharedData.AppConfig.Global.ChangeDigitShapes)
            .LenghtText = Language.StandardText(.LenghtText, , SharedData.AppConfig.Global.ChangeDigitShapes)
            .ValueText = Language.StandardText(.ValueText, , SharedData.AppConfig.Global.ChangeDigitShapes)
            .TitleText = Language.StandardText(.TitleText, , SharedData.AppConfig.Global.ChangeDigitShapes)
            .QRCode = Language.StandardText(.QRCode, , SharedData.AppConfig.Global.ChangeDigitShapes)
            .DetailText = Language.StandardText(.DetailText, , SharedData.AppConfig.Global.ChangeDigitShapes)
            .SumBuyerText = Language.StandardText(.SumBuyerText, , SharedData.AppConfig.Global.ChangeDigitShapes)
            .DiscontText = Language.StandardText(.DiscontText, , SharedData.AppConfig.Global.ChangeDigitShapes)
            .HamlText = Language.StandardText(.HamlText, , SharedData.AppConfig.Global.ChangeDigitShapes)
            .MaliatText = Language.StandardText(.MaliatText, , SharedData.AppConfig.Global.ChangeDigitShapes)
            .PrePayText = Language.StandardText(.PrePayText, , SharedData.AppConfig.Global.ChangeDigitShapes)
        End With
        With SharedData.AppConfig.Company
            ' PriceUnit is the one value passed without the ChangeDigitShapes argument, so
            ' StandardText uses its default optional arguments for it.
            .PriceUnit = Language.StandardText(.PriceUnit)
            ' The inner With targets Company.SellFactor, so the properties below are the company's
            ' sell-factor settings, not the Factor block above.
            With .SellFactor
                .UnitAbr = Language.StandardText(.UnitAbr, , SharedData.AppConfig.Global.ChangeDigitShapes)
                .DescBuy = Language.StandardText(.DescBuy, , SharedData.AppConfig.Global.ChangeDigitShapes)
                .DescSell = Language.StandardText(.DescSell, , SharedData.AppConfig.Global.ChangeDigitShapes)
                .DescSood = Language.StandardText(.DescSood, , SharedData.AppConfig.Global.ChangeDigitShapes)
                .DescZian = Language.StandardText(.DescZian, , SharedData.AppConfig.Global.ChangeDigitShapes)
                .DescHaml = Language.StandardText(.DescHaml, , SharedData.AppConfig.Global.ChangeDigitShapes)
                .DescChapper = Language.StandardText(.DescChapper, , SharedData.AppConfig.Global.ChangeDigitShapes)
                .DescBuyMain = Language.StandardText(.DescBuyMain, , SharedData.AppConfig.Global.ChangeDigitShapes)
                .DescSellMain = Language.StandardText(.DescSellMain, , SharedData.AppConfig.Global.ChangeDigitShapes)
                .DescSoodMain = Language.StandardText(.DescSoodMain, , SharedData.AppConfig.Global.ChangeDigitShapes)
                .DescZianMain = Language.StandardText(.DescZianMain, , SharedData.AppConfig.Global.ChangeDigitShapes)
                ' The text properties are rewritten in standard form from the text they
                ' already hold.
                .SMSOrder2BuyerText = Language.StandardText(.SMSOrder2BuyerText, , SharedData.AppConfig.Global.ChangeDigitShapes)
                .SMSTruck2BuyerText = Language.StandardText(.SMSTruck2BuyerText, , SharedData.AppConfig.Global.ChangeDigitShapes)
            End With
        End With
        ' The warehouse signature names and the in/out detail and total captions are rewritten the
        ' same way as the invoice texts.
        With SharedData.AppConfig.Warehouse
            .SignName1 = Language.StandardText(.SignName1, , SharedData.AppConfig.Global.ChangeDigitShapes)
            .SignName2 = Language.StandardText(.SignName2, , SharedData.AppConfig.Global.ChangeDigitShapes)
            .SignName3 = Language.StandardText(.SignName3, , SharedData.AppConfig.Global.ChangeDigitShapes)
            .DetailInText = Language.StandardText(.DetailInText, , SharedData.AppConfig.Global.ChangeDigitShapes)
            .DetailOutText = Language.StandardText(.DetailOutText, , SharedData.AppConfig.Global.ChangeDigitShapes)
            .TotalInText = Language.StandardText(.TotalInText, , SharedData.AppConfig.Global.ChangeDigitShapes)
            .TotalOutText = Language.StandardText(.TotalOutText, , SharedData.AppConfig.Global.ChangeDigitShapes)
        End With
        ' Save runs once, after every block has been rewritten. If a StandardText call throws
        ' before this, the in-memory configuration may already be partly changed but is not saved
        ' here.
        SharedData.AppConfig.Save()
    End Sub

    ''' <summary>
    ''' Rewrites Name and NameNoSpace on every MelliCards row and writes the rows that changed back
    ''' to the database.
    ''' </summary>
    Public Shared Sub AppStandardTexts()
        Dim ds As dsApplication = New dsApplication()
        ' The connection is created here but opened only after the command is built. The same
        ' instance is later handed to the data adapter, so the read and the update share one
        ' connection.
        Dim cn As SqlClient.SqlConnection = PublicValues.GetConnection(240)
        Dim st As String
        Using cm As SqlClient.SqlCommand = New SqlClient.SqlCommand(String.Empty, cn)
            ' The command timeout is copied from the connection's timeout, so both use whatever
            ' value GetConnection configured.
            cm.CommandTimeout = cm.Connection.ConnectionTimeout
            cn.Open()
            Try
                ' Constraints are switched off so that loading the whole table into the typed
                ' dataset does not fail on constraint checks during Load.
                ds.EnforceConstraints = False
                cm.CommandText = "SELECT * FROM MelliCards WITH (NOLOCK) ORDER BY ID"
                ' OverwriteChanges leaves each loaded row Unchanged. Only rows edited in the loop
                ' below become Modified, and those are the rows Update picks up.
                ds.MelliCards.Load(cm.ExecuteReader, LoadOption.OverwriteChanges)
                For Each dr As dsApplication.MelliCardsRow In ds.MelliCards
                    ' Both columns allow NULL; a NULL text is left as it is.
                    If Not dr.IsNameNull Then
                        st = Language.StandardText(dr.Name, , SharedData.AppConfig.Global.ChangeDigitShapes)
                        ' Assigning only when the text differs keeps untouched rows Unchanged. For
                        ' example, a name that StandardText returns as it was produces no update
                        ' for that row.
                        If dr.Name <> st Then
                            dr.Name = st
                        End If
                    End If
                    If Not dr.IsNameNoSpaceNull Then
                        st = Language.StandardText(dr.NameNoSpace, , SharedData.AppConfig.Global.ChangeDigitShapes)
                        If dr.NameNoSpace <> st Then
                            dr.NameNoSpace = st
                        End If
                    End If
                Next
                ' The adapter is given Nothing as its transaction and is then bound to this
                ' method's open connection. This way Update runs on the connection that loaded the
                ' rows.
                Common.SetDataAdapterTransaction(SharedData.daMelliCards, Nothing)
                SharedData.SetConnection(SharedData.daMelliCards, cn)
                ' Update sends only the Modified rows. The Finally block closes the connection
                ' whether this call succeeds or throws.
                SharedData.daMelliCards.Update(ds.MelliCards)
            Finally
                cn.Close()
            End Try
        End Using
    End Sub

    ''' <summary>
    ''' Applies the same load-and-compare pattern to the SecUser table, rewriting Name, Family and
    ''' UserName on each row.
    ''' </summary>
    Public Shared Sub UserStandardTexts()
        Dim ds As dsUsers = New dsUsers()
        Dim cn As SqlClient.SqlConnection = PublicValues.GetConnection(240)
        Dim st As String
        Using cm As SqlClient.SqlCommand = New SqlClient.SqlCommand(String.Empty, cn)
            cm.CommandTimeout = cm.Connection.ConnectionTimeout
            cn.Open()
            Try
                ds.EnforceConstraints = False
                cm.CommandText = "SELECT * FROM SecUser WITH (NOLOCK) ORDER BY ID"
                ds.SecUser.Load(cm.ExecuteReader, LoadOption.OverwriteChanges)
                For Each dr As dsUsers.SecUserRow In ds.SecUser
                    ' Each column is compared before it is assigned, so a value StandardText
                    ' leaves as it was does not touch the row's state.
                    st = Language.StandardText(dr.Name, , SharedData.AppConfig.Global.ChangeDigitShapes)
                    If dr.Name <> st Then
                        dr.Name = st
                    End If
                    st = Language.StandardText(dr.Family, , SharedData.AppConfig.Global.ChangeDigitShapes)
                    If dr.Family <> st Then
                        dr.Family = st
                    End If
                    st = Language.StandardText(dr.UserName, , SharedData.AppConfig.Global.ChangeDigitShapes)
                    If dr.UserName <> st Then
                        dr.UserName = st
                    End If
                Next
            Finally
                ' Closing the connection in Finally releases it even if the reader or a
                ' StandardText call throws; the Using block disposes the command afterwards.
                cn.Close()
            End Try
        End Using
    End Sub

    ''' <summary>
    ''' Runs the same pattern over the Chicken table, rewriting six text columns per row:
    ''' TruckRunner, City, Destination, Morghdari, Source and Description.
    ''' </summary>
    Public Shared Sub ChickenStandardTexts()
        Dim ds As dsChicken = New dsChicken()
        Dim cn As SqlClient.SqlConnection = PublicValues.GetConnection(240)
        Dim st As String
        Using cm As SqlClient.SqlCommand = New SqlClient.SqlCommand(String.Empty, cn)
            cm.CommandTimeout = cm.Connection.ConnectionTimeout
            cn.Open()
            Try
                ds.EnforceConstraints = False
                cm.CommandText = "SELECT * FROM Chicken WITH (NOLOCK) ORDER BY ID"
                ds.Chicken.Load(cm.ExecuteReader, LoadOption.OverwriteChanges)
                For Each dr As dsChicken.ChickenRow In ds.Chicken
                    ' The columns are handled one after another with the same compare-then-assign
                    ' step, so each row becomes Modified at most once, however many of its columns
                    ' change.
                    st = Language.StandardText(dr.TruckRunner, , SharedData.AppConfig.Global.ChangeDigitShapes)
                    If dr.TruckRunner <> st Then
                        dr.TruckRunner = st
                    End If
                    st = Language.StandardText(dr.City, , SharedData.AppConfig.Global.ChangeDigitShapes)
                    If dr.City <> st Then
                        dr.City = st
                    End If
                    st = Language.StandardText(dr.Destination, , SharedData.AppConfig.Global.ChangeDigitShapes)
                    If dr.Destination <> st Then
                        dr.Destination = st
                    End If
                    st = Language.StandardText(dr.Morghdari, , SharedData.AppConfig.Global.ChangeDigitShapes)
                    If dr.Morghdari <> st Then
                        dr.Morghdari = st
                    End If
                    st = Language.StandardText(dr.Source, , SharedData.AppConfig.Global.ChangeDigitShapes)
                    If dr.Source <> st Then
                        dr.Source = st
                    End If
                    st = Language.StandardText(dr.Description, , SharedData.AppConfig.Global.ChangeDigitShapes)
                    If dr.Description <> st Then
                        dr.Description = st
                    End If
                Next
            Finally
                cn.Close()
            End Try
        End Using
    End Sub

    ''' <summary>
    ''' Rewrites the person address, financial code and description stored on each AccFactor row,
    ''' then writes the changed rows back through daFactor.
    ''' </summary>
    Public Shared Sub FacStandardTexts()
        Dim ds As dsFactor = New dsFactor()
        Dim cn As SqlClient.SqlConnection = PublicValues.GetConnection(240)
        Dim st As String
        Using cm As SqlClient.SqlCommand = New SqlClient.SqlCommand(String.Empty, cn)
            cm.CommandTimeout = cm.Connection.ConnectionTimeout
            cn.Open()
            Try
                ds.EnforceConstraints = False
                cm.CommandText = "SELECT * FROM AccFactor WITH (NOLOCK) ORDER BY ID"
                ds.AccFactor.Load(cm.ExecuteReader, LoadOption.OverwriteChanges)
                For Each dr As dsFactor.AccFactorRow In ds.AccFactor
                    st = Language.StandardText(dr.PersonAddress, , SharedData.AppConfig.Global.ChangeDigitShapes)
                    If dr.PersonAddress <> st Then
                        dr.PersonAddress = st
                    End If
                    ' The financial code is treated as text here and goes through the same call
                    ' and comparison as the address and description.
                    st = Language.StandardText(dr.PersonFinancialCode, , SharedData.AppConfig.Global.ChangeDigitShapes)
                    If dr.PersonFinancialCode <> st Then
                        dr.PersonFinancialCode = st
                    End If
                    st = Language.StandardText(dr.Description, , SharedData.AppConfig.Global.ChangeDigitShapes)
                    If dr.Description <> st Then
                        dr.Description = st
                    End If
                Next
                ' As with MelliCards, the adapter gets Nothing as its transaction and is bound to
                ' cn before Update, so only rows changed in the loop are written, on the
                ' connection that read them.
                Common.SetDataAdapterTransaction(SharedData.daFactor, Nothing)
                SharedData.SetConnection(SharedData.daFactor, cn)
                SharedData.daFactor.Update(ds.AccFactor)
            Finally
                ' The connection is closed here even when the load or the update fails, because
                ' this runs in the Finally block.
                cn.Close()
            End Try
        End Using
    End Sub

#End Region

End Class
