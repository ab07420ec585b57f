''' <summary>
''' The user's display settings of the program: report and list colours and fonts, and the
''' choices that the report panels read.
''' </summary>
Public Module AccToolsSettings

    ' Colours of the report forms.
    Public Property ReportBackColor As Color = Color.FromArgb(235, 240, 250)
    Public Property ReportLabel As Color = Color.Navy
    Public Property ReportValue As Color = Color.Maroon

    ' Colours and fonts of the lists (grids).
    Public Property ListBackColor As Color = Color.White
    Public Property ListForeColor As Color = Color.Black
    Public Property ListHeaderBackColor As Color = Color.FromArgb(210, 220, 240)
    Public Property ListHeaderForeColor As Color = Color.Navy
    Public Property ListSelectionBackColor As Color = Color.FromArgb(255, 255, 192)
    Public Property ListSelectionColor1 As Color = Color.Blue
    Public Property ListSelectionColor2 As Color = Color.Green
    Public Property ListSelectionColor3 As Color = Color.DarkOrange
    Public Property ListSelectionColor4 As Color = Color.Purple
    Public Property ListSelectionColorRed As Color = Color.Red
    Public Property ListBodyFont As Font = New Font("Tahoma", 9.0!)
    Public Property ListHeaderFont As Font = New Font("Tahoma", 9.0!, FontStyle.Bold)
    ''' <summary>Grids fit their columns to their contents.</summary>
    Public Property AutoResizeLists As Boolean = True
    ''' <summary>The book prints show the voucher lines' order column.</summary>
    Public Property ShowOrders As Boolean = False

    ' Fonts of the printed reports.
    Public Property FontOfCoNameInReports As Font = New Font("Tahoma", 14.0!, FontStyle.Bold)
    Public Property FontOfMainTitleInReports As Font = New Font("Tahoma", 12.0!, FontStyle.Bold)
    Public Property FontOfTitlesInReports As Font = New Font("Tahoma", 10.0!, FontStyle.Bold)
    Public Property FontOfTextsInReports As Font = New Font("Tahoma", 9.0!)
    Public Property FontOfNumbersInReports As Font = New Font("Tahoma", 9.0!)
    Public Property FontOfSumsInReports As Font = New Font("Tahoma", 9.0!, FontStyle.Bold)
    Public Property FontOfSignsInReports As Font = New Font("Tahoma", 9.0!)
    ''' <summary>The paper the report dialogs start with.</summary>
    Public Enum PrintOrient
        ''' <summary>As each report chooses.</summary>
        None = 0
        Portrait = 1
        Landscape = 2
        A3Portrait = 3
    End Enum

    ''' <summary>Paper of the reports (PrintOrient).</summary>
    Public Property ReportPaperOrient As PrintOrient = PrintOrient.None

    ''' <summary>Reports may combine several years' databases (the database list of the panels).</summary>
    Public Property UseCombinedReports As Boolean = False
    ''' <summary>Books are printed in the standard layout.</summary>
    Public Property StandardBooks As Boolean = False
    ''' <summary>Entered texts are made standard (Persian letters) before they are used.</summary>
    Public Property StandardizeText As Boolean = True
    ''' <summary>The sell-factor type is shown in the descriptions.</summary>
    Public Property AccSellFactorTypeVisable As Boolean = False
    ''' <summary>Seconds a timed message stays.</summary>
    Public Property WaitMessageTime As Integer = 3
End Module
