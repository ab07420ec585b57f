Option Strict Off
Option Explicit On

Partial Public Class dsUsers

    ''' <summary>The report rights of a user, a bit each (SecUser's Access.Reports).</summary>
    <Global.System.Flags()>
    Public Enum AccessReports As Long
        GrandLedger = 1
        GuardianLedger = 2
        DetailedLedger = 4
        DetailedSubLedger = 8
        DailyLedger = 16
    End Enum
End Class
