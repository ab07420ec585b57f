''' <summary>
''' Bits of CurUser.Access.Warehouse about the money figures of the warehouse reports. Price
''' (2^32) lets the user see prices and values, as the other warehouse forms test it
''' (WarehouseShow, WarehouseInOutShow, WarehouseBalancePanel, Warehouse8ColBalanceShow).
''' </summary>
<Flags()>
Public Enum FinancialAccess As Long
    Price = 4294967296L
End Enum
