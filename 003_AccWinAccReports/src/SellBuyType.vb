''' <summary>
''' The payment term of a live-hen order's purchase or sale (Chicken.BuyType and SellType),
''' captioned by Chicken.GetSellBuyType. Rozhane counts the days given beside it.
''' </summary>
Public Enum SellBuyType
    All = -1
    Wariz
    Naghdi
    Mahi
    DoMahi
    SeMahi
    Rozhane
    Tahvili
    Orf
End Enum
