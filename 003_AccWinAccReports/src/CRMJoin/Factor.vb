Imports System.Data.SqlClient

Namespace Global.AccWin.CRMJoin

    ''' <summary>
    ''' The invoices' side of the program's customer join: the sums of the invoices (AccFactor) of
    ''' an account in a date range, for the daily reports.
    ''' </summary>
    Public Class Factor

        ''' <summary>
        ''' Counts the invoices of the account (all accounts when every ID is 0) dated From..To (whole
        ''' days) and gives the net of sales less purchases (returns taken off each side) in Sales:
        ''' a negative value means more was bought than sold. PishDaryaft is the prepayments taken
        ''' on sales invoices and PishPardakht those paid on purchase invoices.
        ''' </summary>
        Public Shared Sub Remainder(ByVal ConnectionString As String, ByVal TotalID As Long, ByVal ControlID As Long,
                                    ByVal DetailID1 As Long, ByVal DetailID2 As Long, ByVal DateFrom As Object, ByVal DateTo As Object,
                                    ByRef Count As Integer, ByRef Sales As Decimal, ByRef PishDaryaft As Decimal, ByRef PishPardakht As Decimal)
            Dim FromDate As Date = ToDate(DateFrom).Date
            Dim ToDay As Date = ToDate(DateTo).Date.AddDays(1)
            Using cn As New SqlConnection(ConnectionString)
                ' the kinds: 1 sales, 2 sales return, 8 purchase, 9 purchase return (AccTypes.FactorType)
                Using cmd As New SqlCommand("SELECT Count(*), " &
                        " Sum(CASE [Type] % 1000 WHEN 1 THEN TotalPrice WHEN 2 THEN -TotalPrice WHEN 8 THEN -TotalPrice WHEN 9 THEN TotalPrice ELSE 0 END), " &
                        " Sum(CASE [Type] % 1000 WHEN 1 THEN PrePayment ELSE 0 END), " &
                        " Sum(CASE [Type] % 1000 WHEN 8 THEN PrePayment ELSE 0 END) " &
                        " FROM dbo.AccFactor WITH(NOLOCK) " &
                        " WHERE [Type] % 1000 IN (1, 2, 8, 9) AND [Date] >= @DateFrom AND [Date] < @DateTo " &
                        " AND (@TotalID = 0 OR PersonTotalID = @TotalID) AND (@ControlID = 0 OR PersonControlID = @ControlID) " &
                        " AND (@DetailID1 = 0 OR PersonDetailID1 = @DetailID1) AND (@DetailID2 = 0 OR PersonDetailID2 = @DetailID2)", cn)
                    cmd.Parameters.Add("@DateFrom", SqlDbType.DateTime).Value = FromDate
                    cmd.Parameters.Add("@DateTo", SqlDbType.DateTime).Value = ToDay
                    cmd.Parameters.Add("@TotalID", SqlDbType.BigInt).Value = TotalID
                    cmd.Parameters.Add("@ControlID", SqlDbType.BigInt).Value = ControlID
                    cmd.Parameters.Add("@DetailID1", SqlDbType.BigInt).Value = DetailID1
                    cmd.Parameters.Add("@DetailID2", SqlDbType.BigInt).Value = DetailID2
                    cn.Open()
                    Using sdr As SqlDataReader = cmd.ExecuteReader(CommandBehavior.SingleRow)
                        Count = 0 : Sales = 0 : PishDaryaft = 0 : PishPardakht = 0
                        If sdr.Read() Then
                            If Not sdr.IsDBNull(0) Then Count = CInt(sdr(0))
                            If Not sdr.IsDBNull(1) Then Sales = CDec(sdr(1))
                            If Not sdr.IsDBNull(2) Then PishDaryaft = CDec(sdr(2))
                            If Not sdr.IsDBNull(3) Then PishPardakht = CDec(sdr(3))
                        End If
                    End Using
                End Using
            End Using
        End Sub

        ''' <summary>A date given as a Date or as Georgian text "yyyy/MM/dd".</summary>
        Private Shared Function ToDate(ByVal Value As Object) As Date
            If TypeOf Value Is Date Then Return CDate(Value)
            Return Date.ParseExact(CStr(Value).Trim, {"yyyy/MM/dd", "yyyy/M/d", "yyyy-MM-dd"}, Globalization.CultureInfo.InvariantCulture, Globalization.DateTimeStyles.None)
        End Function
    End Class

End Namespace
