Partial Public Class Document

    ''' <summary>
    ''' The kind of a row of the cheque and cash report (dsReports.AccChequeReport.Type): a
    ''' received (Debit) or paid (Credit) cheque, its passing, cash and bank receipts.
    ''' </summary>
    Public Enum HeaderType
        eDebitCheque
        eDebitChequePass
        eCreditCheque
        eCreditChequePass
        eDebitCash
        eCreditCash
        eDebitBankReceipt
        eCreditBankReceipt
    End Enum

End Class
