''' <summary>
''' The voucher-text templates of a sales order's truck (SellFactor.GenerateDocDescription), by
''' the numbers the other GenerateDocDescription overloads take: 1 buy, 2 sell, 3 profit, 4 loss,
''' 5 freight, 6 chapper, 7 sell to other income, 8 buy and 9 sell at the second prices,
''' 10 buyer's and 11 seller's levy.
''' </summary>
Public Enum DocDescType
    Bharg1 = 1
    Bharg2 = 2
    Sood = 3
    Zian = 4
    Haml = 5
    Chapper = 6
    Girande1 = 7
    Girande2 = 8
    Girande3 = 9
    AvarezBuyer = 10
    AvarezSeller = 11
End Enum
