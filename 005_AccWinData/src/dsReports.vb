Option Strict Off
Option Explicit On

Partial Public Class dsReports

    Partial Public Class AccDocumentGoodsDataTable

        ''' <summary>
        ''' The row of the ledger without the later columns IsDebit, Code, CreditMil and DebitMil,
        ''' as most of the ledger's code adds it; those columns take False, "" and 0.
        ''' </summary>
        Public Overloads Function AddAccDocumentGoodsRow(ByVal ID As Long, ByVal Number As Integer, ByVal UserNumber As Integer, ByVal DocDate As Date, ByVal Flags As Integer, ByVal IsPermanent As Boolean, ByVal ItemID As Long, ByVal TotalID As Long, ByVal ControlID As Long, ByVal DetailID1 As Long, ByVal DetailID2 As Long, ByVal Credit As Decimal, ByVal Debit As Decimal, ByVal Description As String, ByVal EndDate As Date, ByVal EndDatePer As String, ByVal DocDatePer As String, ByVal TotalCode As String, ByVal ControlCode As String, ByVal DetailCode1 As String, ByVal DetailCode2 As String, ByVal AccTitle As String, ByVal BackColor As Integer, ByVal ForeColor As Integer, ByVal Selected As Boolean, ByVal RelationID As Integer, ByVal ShowOrder As Integer, ByVal FactorNum As Integer, ByVal Confirmed As Long, ByVal SysName As String, ByVal CreditPrev As Decimal, ByVal DebitPrev As Decimal, ByVal CostCenter As Integer, ByVal Project As Integer, ByVal Detail2Title As String, ByVal TempNumber As Integer, ByVal TempDate As Date, ByVal Detail1Title As String, ByVal ControlTitle As String, ByVal TotalTitle As String, ByVal Remain As Decimal, ByVal ItemIDs As String) As AccDocumentGoodsRow
            ' Passes everything to the full overload in its own order. That order puts IsDebit
            ' (False) right after Confirmed, Code ("") right after SysName, and CreditMil and
            ' DebitMil (both 0D) at the end; every other argument keeps its place. Overload
            ' resolution picks the longer generated method by argument count, so the call does not
            ' come back here. A caller that needs a real IsDebit, Code or Mil amount must call the
            ' full overload.
            Return Me.AddAccDocumentGoodsRow(ID, Number, UserNumber, DocDate, Flags, IsPermanent, ItemID, TotalID, ControlID, DetailID1, DetailID2, Credit, Debit, Description, EndDate, EndDatePer, DocDatePer, TotalCode, ControlCode, DetailCode1, DetailCode2, AccTitle, BackColor, ForeColor, Selected, RelationID, ShowOrder, FactorNum, Confirmed, False, SysName, "", CreditPrev, DebitPrev, CostCenter, Project, Detail2Title, TempNumber, TempDate, Detail1Title, ControlTitle, TotalTitle, Remain, ItemIDs, 0D, 0D)
        End Function
    End Class
End Class
