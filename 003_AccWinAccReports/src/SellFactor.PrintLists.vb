' Marks sell-factor rows as printed, turns encoded destination strings into account titles, emails
' address files batch by batch, and rewrites stored account and contact texts into a normalized
' form. The print methods change the shown rows in memory first. They then ask one SellFactor
' instance to persist each row, warning per row when that fails. AccStandardTexts loads six
' account tables on one connection, normalizes their text columns with the Language helpers, and
' writes back only the rows that actually changed, through the shared data adapters.
Imports FenletorLib.Language
Imports FenletorLib
Imports AccWin.AccReports.Common
Imports AccWin.AccTools
Imports AccWinData
Imports AccWinData.dsAccounts
Imports AccWinData.dsReports2
Imports System.Data.SqlClient

Partial Public Class SellFactor
#Region "Print Lists"
    ''' <summary>
    ''' Sets, or clears when Reset is True, the PrintStatus bit on each selected detail row and
    ''' persists it per truck. A failed save for one truck only shows a warning naming its truck
    ''' number, and the loop goes on with the next row.
    ''' </summary>
    Public Shared Function SetPrintStatus(ByVal SelectedRows() As dsReports2.ViwSellFactorDetailRow, Optional ByVal Reset As Boolean = False) As Boolean
        Try
            ' One SellFactor serves every row in the loop and is disposed once all rows are
            ' handled.
            Using SF As New SellFactor
                For Each Row In SelectedRows
                    ' A null Flags becomes 0 so the And/Or/Xor tests below work on a number.
                    If Row.IsFlagsNull Then Row.Flags = 0

                    If Reset Then
                        ' This is reached only when the PrintStatus bit is set, so Xor clears
                        ' it. ReportDate is stamped only on that change, and an unmarked row
                        ' keeps its earlier date.
                        If (Row.Flags And dsReports2.ViwSellFactorDetailBit.PrintStatus) <> 0 Then
                            Row.ReportDate = Now.ToString("yyyy/MM/dd")
                            Row.Flags = Row.Flags Xor dsReports2.ViwSellFactorDetailBit.PrintStatus
                        End If
                        ' The database reset runs for every selected row, whether or not its local
                        ' bit was set, so the stored flag is cleared even when the grid row was
                        ' already unmarked.
                        If Not SF.ResetPrintFlag(Row.TrucksID) Then
                            AzMsgBox.Show("وضعیت چاپ خودرو شماره " & Row.TruckNo & " اصلاح نشد." & ControlChars.NewLine & ControlChars.NewLine &
                                          "سفارش حاوی این خودرو در حال اصلاح توسط کاربر دیگری است.", "دقت نمایید")
                        End If
                    Else
                        ' Mirrors the reset branch: Or sets the bit only when it was clear. For
                        ' example, Flags 0 gains the PrintStatus bit and today's date, while a row
                        ' already marked keeps its bit and its earlier ReportDate.
                        If (Row.Flags And dsReports2.ViwSellFactorDetailBit.PrintStatus) = 0 Then
                            Row.ReportDate = Now.ToString("yyyy/MM/dd")
                            Row.Flags = Row.Flags Or dsReports2.ViwSellFactorDetailBit.PrintStatus
                        End If
                        ' SetPrintFlag is likewise called for every row, already marked or not.
                        If Not SF.SetPrintFlag(Row.TrucksID) Then
                            AzMsgBox.Show("وضعیت چاپ خودرو شماره " & Row.TruckNo & " اصلاح نشد." & ControlChars.NewLine & ControlChars.NewLine &
                                          "سفارش حاوی این خودرو در حال اصلاح توسط کاربر دیگری است.", "دقت نمایید")
                        End If
                    End If
                Next
            End Using
            ' This summary message appears even after some per-truck warnings were shown, because
            ' those failures do not end the method.
            AzMsgBox.Show("وضعیت چاپ کلیه خودروهای مشخص شده مقداردهی گردید.", "توجه")
            Return True
        Catch ex As Exception
            azExceptionShow.Show(ex, "توجه", "با توجه به خطای پیش آمده، وضعیت چاپ مقداردهی نشد.")
            ' Nothing converted to Boolean is False, so callers see False after an exception.
            Return Nothing
        End Try
    End Function

    Public Shared Function DestinationText(ByVal Dest As String) As String
        Try
            If Not Dest.StartsWith("@ac") Then Return Dest

            ' ReversNumFromStandardText runs before Split, so the key fields are converted by it
            ' before Long.Parse reads them.
            Dim Parts = Language.ReversNumFromStandardText(Dest).Split(";")
            ' Field 0 is the "@ac" prefix, so at least five fields are needed. For example,
            ' "@ac;1;2;3;4" splits into five parts and looks up keys 1, 2, 3, 4, while "@ac;1;2"
            ' has three parts and is returned as is.
            If (Parts.Length < 5) Then Return Dest
            Dim R = SharedData.FindAccListRow(Long.Parse(Parts(1)), Long.Parse(Parts(2)), Long.Parse(Parts(3)), Long.Parse(Parts(4)), True, False)
            ' A well-formed string with no matching account gives an empty title rather than the
            ' raw code.
            If R Is Nothing Then
                Return String.Empty
            Else
                Return R.Title
            End If
        Catch ex As Exception
            ' A key that Long.Parse rejects lands here: the error is shown and the original text
            ' is returned.
            azExceptionShow.Show(ex, "توجه", "با توجه به خطای پیش آمده، عنوان مقصد مشخص نشد.")
            Return Dest
        End Try
    End Function

    ''' <summary>
    ''' Counts one more print for each selected order and saves it, together with Barbari, through
    ''' AddPrintCount.
    ''' </summary>
    Private Function SetPrintStatusBar(ByVal SelectedRows() As dsReports2.ViwAccSellFactorRow, ByVal Barbari As String) As Boolean
        Try
            Using SF As New SellFactor
                For Each Row In SelectedRows
                    ' The in-memory count goes up before the save and stays raised even when
                    ' AddPrintCount returns False.
                    Row.PrintCount += 1
                    ' SendDate is stamped only on the first print. A count going from 0 to 1 gets
                    ' today's date, and later prints keep it.
                    If Row.PrintCount = 1 Then Row.SendDate = Now.ToString("yyyy/MM/dd")
                    If Not SF.AddPrintCount(Row.ID, Barbari) Then
                        AzMsgBox.Show("<B>تاریخ ارسال سفارش شماره " & Row.Number & " اصلاح نشد." & ControlChars.NewLine & ControlChars.NewLine &
                                  "این سفارش در حال اصلاح توسط کاربر دیگری است.</B>", "دقت نمایید")
                    End If
                Next
            End Using
            ' As in SetPrintStatus, per-order failures only warn, so True means the loop finished
            ' without an exception.
            Return True
        Catch ex As Exception
            azExceptionShow.Show(ex, "توجه", "با توجه به خطای پیش آمده، این چاپ منظور نشد")
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Sends address files in batches that share one data table. FillDataTableForAddressEmailFirst
    ''' loads the first batch, and each FillDataTableForAddressEmailNext call refills DT until it
    ''' returns False.
    ''' </summary>
    Public Sub SendAddressEmails(ByVal FileType As Integer)
        Using DT As New dsReports2.ViwAccSellFactorDataTable
            ' If the first fill returns False, no file is created and the Next calls are skipped.
            If FillDataTableForAddressEmailFirst(DT) Then
                CreateAndEmailFile(FileType, DT, ApplicationStartupPath)
                While FillDataTableForAddressEmailNext(DT)
                    CreateAndEmailFile(FileType, DT, ApplicationStartupPath)
                End While
            End If
        End Using
    End Sub
#End Region

    ''' <summary>
    ''' Rewrites the text columns of the six account tables in normalized form and saves only the
    ''' rows whose values actually changed.
    ''' </summary>
    Public Shared Sub AccStandardTexts()
        Dim DS As New dsAccounts

        Dim SqlLocCnn1 As SqlConnection = AccWin.AccTools.PublicValues.GetConnection(PublicValues.ConnectionLifetime.GetConnectionLifetime)
        Using SqlLoc1 As New SqlCommand(String.Empty, SqlLocCnn1)
            ' The command timeout is taken from the connection's timeout value, so each query
            ' below can run as long as that setting allows.
            SqlLoc1.CommandTimeout = SqlLoc1.Connection.ConnectionTimeout
            SqlLocCnn1.Open()
            Try
                Dim NewValue As String

                ' Constraints are off so the related tables can be loaded one at a time without
                ' relation or key checks failing partway.
                DS.EnforceConstraints = False

                SqlLoc1.CommandText = "SELECT * FROM AccTotal WITH (NOLOCK) ORDER BY ID"
                ' OverwriteChanges leaves the loaded rows Unchanged, so the later Update calls
                ' send only rows edited in the loops below.
                DS.AccTotal.Load(SqlLoc1.ExecuteReader, LoadOption.OverwriteChanges)

                SqlLoc1.CommandText = "SELECT * FROM AccControl WITH (NOLOCK) ORDER BY ID"
                DS.AccControl.Load(SqlLoc1.ExecuteReader, LoadOption.OverwriteChanges)

                SqlLoc1.CommandText = "SELECT * FROM AccDetail WITH (NOLOCK) ORDER BY ID"
                DS.AccDetail.Load(SqlLoc1.ExecuteReader, LoadOption.OverwriteChanges)

                SqlLoc1.CommandText = "SELECT * FROM AccCommittee WITH (NOLOCK) ORDER BY ID"
                DS.AccCommittee.Load(SqlLoc1.ExecuteReader, LoadOption.OverwriteChanges)

                SqlLoc1.CommandText = "SELECT * FROM AccPersonInfo WITH (NOLOCK) ORDER BY ID"
                DS.AccPersonInfo.Load(SqlLoc1.ExecuteReader, LoadOption.OverwriteChanges)

                SqlLoc1.CommandText = "SELECT * FROM AccWarehouseInfo WITH (NOLOCK) ORDER BY ID"
                DS.AccWarehouseInfo.Load(SqlLoc1.ExecuteReader, LoadOption.OverwriteChanges)

                ' Each field follows the same pattern: StandardText normalizes it, and when
                ' ChangeDigitShapes is off ReversNumFromStandardText is then applied. The field is
                ' assigned only if the result differs, so an untouched row stays Unchanged and is
                ' not written back.
                For Each objR In DS.AccPersonInfo
                    NewValue = Language.StandardText(objR.Name, False, SharedData.AppConfig.Global.ChangeDigitShapes)
                    If Not SharedData.AppConfig.Global.ChangeDigitShapes Then NewValue = Language.ReversNumFromStandardText(NewValue)
                    If objR.Name <> NewValue Then objR.Name = NewValue
                    NewValue = Language.StandardText(objR.Address, False, SharedData.AppConfig.Global.ChangeDigitShapes)
                    If Not SharedData.AppConfig.Global.ChangeDigitShapes Then NewValue = Language.ReversNumFromStandardText(NewValue)
                    If objR.Address <> NewValue Then objR.Address = NewValue
                    NewValue = Language.StandardText(objR.Tel1, False, SharedData.AppConfig.Global.ChangeDigitShapes)
                    If Not SharedData.AppConfig.Global.ChangeDigitShapes Then NewValue = Language.ReversNumFromStandardText(NewValue)
                    If objR.Tel1 <> NewValue Then objR.Tel1 = NewValue
                    NewValue = Language.StandardText(objR.Tel2, False, SharedData.AppConfig.Global.ChangeDigitShapes)
                    If Not SharedData.AppConfig.Global.ChangeDigitShapes Then NewValue = Language.ReversNumFromStandardText(NewValue)
                    If objR.Tel2 <> NewValue Then objR.Tel2 = NewValue
                    NewValue = Language.StandardText(objR.Mobile, False, SharedData.AppConfig.Global.ChangeDigitShapes)
                    If Not SharedData.AppConfig.Global.ChangeDigitShapes Then NewValue = Language.ReversNumFromStandardText(NewValue)
                    If objR.Mobile <> NewValue Then objR.Mobile = NewValue
                    NewValue = Language.StandardText(objR.FinancialCode, False, SharedData.AppConfig.Global.ChangeDigitShapes)
                    If Not SharedData.AppConfig.Global.ChangeDigitShapes Then NewValue = Language.ReversNumFromStandardText(NewValue)
                    If objR.FinancialCode <> NewValue Then objR.FinancialCode = NewValue
                    NewValue = Language.StandardText(objR.Fax, False, SharedData.AppConfig.Global.ChangeDigitShapes)
                    If Not SharedData.AppConfig.Global.ChangeDigitShapes Then NewValue = Language.ReversNumFromStandardText(NewValue)
                    If objR.Fax <> NewValue Then objR.Fax = NewValue
                    NewValue = Language.StandardText(objR.Description, False, SharedData.AppConfig.Global.ChangeDigitShapes)
                    If Not SharedData.AppConfig.Global.ChangeDigitShapes Then NewValue = Language.ReversNumFromStandardText(NewValue)
                    If objR.Description <> NewValue Then objR.Description = NewValue
                Next

                For Each objR In DS.AccWarehouseInfo
                    NewValue = Language.StandardText(objR.Name, False, SharedData.AppConfig.Global.ChangeDigitShapes)
                    If Not SharedData.AppConfig.Global.ChangeDigitShapes Then NewValue = Language.ReversNumFromStandardText(NewValue)
                    If objR.Name <> NewValue Then objR.Name = NewValue
                    NewValue = Language.StandardText(objR.Description, False, SharedData.AppConfig.Global.ChangeDigitShapes)
                    If Not SharedData.AppConfig.Global.ChangeDigitShapes Then NewValue = Language.ReversNumFromStandardText(NewValue)
                    If objR.Description <> NewValue Then objR.Description = NewValue
                Next

                For Each objR In DS.AccCommittee
                    NewValue = Language.StandardText(objR.Title, False, SharedData.AppConfig.Global.ChangeDigitShapes)
                    If Not SharedData.AppConfig.Global.ChangeDigitShapes Then NewValue = Language.ReversNumFromStandardText(NewValue)
                    If objR.Title <> NewValue Then objR.Title = NewValue
                    NewValue = Language.StandardText(objR.Description, False, SharedData.AppConfig.Global.ChangeDigitShapes)
                    If Not SharedData.AppConfig.Global.ChangeDigitShapes Then NewValue = Language.ReversNumFromStandardText(NewValue)
                    If objR.Description <> NewValue Then objR.Description = NewValue
                Next

                For Each objR In DS.AccTotal
                    NewValue = Language.StandardText(objR.Title, False, SharedData.AppConfig.Global.ChangeDigitShapes)
                    If Not SharedData.AppConfig.Global.ChangeDigitShapes Then NewValue = Language.ReversNumFromStandardText(NewValue)
                    ' For the account tables a new Title also refreshes TitleNoSpace, keeping the
                    ' space-free copy in step with the title.
                    If objR.Title <> NewValue Then
                        objR.Title = NewValue
                        objR.TitleNoSpace = Language.RemoveSpace(NewValue)
                    End If
                    NewValue = Language.StandardText(objR.Description, False, SharedData.AppConfig.Global.ChangeDigitShapes)
                    If Not SharedData.AppConfig.Global.ChangeDigitShapes Then NewValue = Language.ReversNumFromStandardText(NewValue)
                    If objR.Description <> NewValue Then objR.Description = NewValue
                Next

                For Each objR In DS.AccControl
                    NewValue = Language.StandardText(objR.Title, False, SharedData.AppConfig.Global.ChangeDigitShapes)
                    If Not SharedData.AppConfig.Global.ChangeDigitShapes Then NewValue = Language.ReversNumFromStandardText(NewValue)
                    If objR.Title <> NewValue Then
                        ' A normalized AccControl title that another row already holds gets "X"
                        ' appended. For example, row 5 normalizing to "A" while row 7 already has
                        ' "A" gives one Select match with ID 7 ≠ 5, so row 5 becomes "AX". The
                        ' lookup uses in-memory values, including titles already rewritten earlier
                        ' in this loop.
                        If DS.AccControl.Select("Title='" & NewValue.Replace("'", "''") & "'").Length > 1 OrElse (DS.AccControl.Select("Title='" & NewValue.Replace("'", "''") & "'").Length = 1 AndAlso objR.ID <> DS.AccControl.Select("Title='" & NewValue.Replace("'", "''") & "'")(0)("ID")) Then NewValue &= "X"
                        objR.Title = NewValue
                        objR.TitleNoSpace = Language.RemoveSpace(NewValue)
                    End If
                    NewValue = Language.StandardText(objR.Description, False, SharedData.AppConfig.Global.ChangeDigitShapes)
                    If Not SharedData.AppConfig.Global.ChangeDigitShapes Then NewValue = Language.ReversNumFromStandardText(NewValue)
                    If objR.Description <> NewValue Then objR.Description = NewValue
                Next

                For Each objR In DS.AccDetail
                    NewValue = Language.StandardText(objR.Title, False, SharedData.AppConfig.Global.ChangeDigitShapes)
                    If Not SharedData.AppConfig.Global.ChangeDigitShapes Then NewValue = Language.ReversNumFromStandardText(NewValue)
                    If objR.Title <> NewValue Then
                        objR.Title = NewValue
                        objR.TitleNoSpace = Language.RemoveSpace(NewValue)
                    End If
                    NewValue = Language.StandardText(objR.Description, False, SharedData.AppConfig.Global.ChangeDigitShapes)
                    If Not SharedData.AppConfig.Global.ChangeDigitShapes Then NewValue = Language.ReversNumFromStandardText(NewValue)
                    If objR.Description <> NewValue Then objR.Description = NewValue
                Next

                ' Each shared adapter loses any earlier transaction and is pointed at this
                ' method's open connection before its Update runs.
                AccWin.AccTools.Common.SetDataAdapterTransaction(SharedData.daTotal, Nothing)
                SharedData.SetConnection(SharedData.daTotal, SqlLocCnn1)
                AccWin.AccTools.Common.SetDataAdapterTransaction(SharedData.daControl, Nothing)
                SharedData.SetConnection(SharedData.daControl, SqlLocCnn1)
                AccWin.AccTools.Common.SetDataAdapterTransaction(SharedData.daDetail, Nothing)
                SharedData.SetConnection(SharedData.daDetail, SqlLocCnn1)
                AccWin.AccTools.Common.SetDataAdapterTransaction(SharedData.daCommittee, Nothing)
                SharedData.SetConnection(SharedData.daCommittee, SqlLocCnn1)
                AccWin.AccTools.Common.SetDataAdapterTransaction(SharedData.daPersonInfo, Nothing)
                SharedData.SetConnection(SharedData.daPersonInfo, SqlLocCnn1)
                AccWin.AccTools.Common.SetDataAdapterTransaction(SharedData.daWarehouseInfo, Nothing)
                SharedData.SetConnection(SharedData.daWarehouseInfo, SqlLocCnn1)

                ' Updates run in load order, Total first and WarehouseInfo last, all on the same
                ' connection and with no transaction around them.
                SharedData.daTotal.Update(DS.AccTotal)
                SharedData.daControl.Update(DS.AccControl)
                SharedData.daDetail.Update(DS.AccDetail)
                SharedData.daCommittee.Update(DS.AccCommittee)
                SharedData.daPersonInfo.Update(DS.AccPersonInfo)
                SharedData.daWarehouseInfo.Update(DS.AccWarehouseInfo)
            Finally
                ' The connection is closed in Finally, so it is released even when a load or an
                ' update throws, while the Using block disposes only the command.
                SqlLocCnn1.Close()
            End Try
        End Using

    End Sub
End Class
