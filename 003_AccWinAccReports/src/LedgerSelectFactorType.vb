''' <summary>
''' Asks, before the journal is shown, whether its lines carry their invoice numbers
''' (AppConfig.Global.JournalFactorNumShow = 3): Yes shows them, No leaves them out.
''' </summary>
Public Class LedgerSelectFactorType
    Inherits AccWin.AccTools.BaseForm

End Class
