''' <summary>
''' What a warehouse list hands to LedgerShow.ShowDocEvent in place of a header ID: 0 with the
''' ID of a warehouse form, 1 with the ID of a voucher line.
''' </summary>
Public Enum DocEventType
    Warehouse = 0
    Ledger = 1
End Enum
