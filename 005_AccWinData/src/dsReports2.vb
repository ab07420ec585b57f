Option Strict Off
Option Explicit On

Partial Public Class dsReports2

    ''' <summary>The bits of ViwSellFactorDetail.Flags.</summary>
    <Global.System.Flags()>
    Public Enum ViwSellFactorDetailBit As Integer
        ''' <summary>
        ''' The lowest bit; test it with (Flags And PrintStatus) &lt;&gt; 0.
        ''' </summary>
        PrintStatus = 1
    End Enum
End Class
