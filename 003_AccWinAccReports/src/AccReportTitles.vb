Namespace Global.AccREsources

    ''' <summary>
    ''' Titles the report headers use.
    ''' </summary>
    Public NotInheritable Class AccReportTitles
        ''' <summary>The goods name of a report over every item.</summary>
        Public Const AllGoods As String = "همه كالاها"
    End Class

End Namespace
