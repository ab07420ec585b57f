Partial Class WarehouseShow
    Inherits AccWin.AccTools.BaseForm

End Class
