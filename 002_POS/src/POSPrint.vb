' Holds the drawing resources and state of a form that renders a POS printout. These include black
' and gray brushes, thin, marker and hatched pens, a right-to-left text format, calibration
' offsets, zoom, and mouse-tracking fields. The constructor just builds the designer components.
Imports System.Drawing.Drawing2D
Imports System.Drawing.Text
Imports AccountingTools
Imports AccWin.Accounting
Imports AccWinData
Imports FenletorTool
Imports PRT

Partial Public Class POSPrint
    Inherits AccWin.AccTools.BaseForm
    ''' <summary>
    ''' Pixels per millimetre at 96 dots per inch: 96 / 25.4 ≈ 3.78, so 80 mm becomes about 302
    ''' pixels.
    ''' </summary>
    Const DPM As Double = 96 / 25.4
    Dim MainRow As dsPOS.POSMainRow
    Dim DefinePOS As Boolean
    Dim dsMain As New dsPOS
    Public Property DirectPrint As Boolean = False
    Dim dsDefinition As New dsApplication.SmallListsDataTable
    Dim ActivePOS As New POSDefinitionType

    Dim Paper As New Size(80, 3276)
    ''' <summary>
    ''' Text drawn with this format runs right to left.
    ''' </summary>
    Dim StrFormat As New StringFormat(StringFormatFlags.DirectionRightToLeft)
    Dim Brsh As New SolidBrush(Color.Black)


    Dim GrayBrsh As New SolidBrush(Color.LightGray)
    Dim MyPen As New Pen(Color.Black, 0.2)

    Dim ActivePen As New Pen(Color.Maroon, 1)

    Dim _IsScreen As Boolean = False


    Dim nText As Integer = 0

    Dim bDash As New HatchBrush(HatchStyle.DarkVertical, Color.Black, Color.White)
    ''' <summary>
    ''' The vertical hatch brush makes this 0.3-wide pen draw a broken line instead of a solid one.
    ''' </summary>
    Dim pDash As New Pen(bDash, 0.3)

    Dim DrawTextCount As Integer = 0
    Dim CalibrateX As Integer = 4 ' 4 Tal
    Dim CalibrateY As Integer = 4 ' 4 Tal
    Public ActiveItem As ActiveItems
    Dim MouseDownStart As Point

    Dim AbortClick As Boolean = False
    Dim Painting As Boolean = False
    Dim BypassKey As Boolean = False
    Dim OldY As Integer = -1
    Dim PreviuseMouseLoc As Point


    ''' <summary>
    ''' A value of 1 means no scaling.
    ''' </summary>
    Dim ZoomRatio As Single = 1



    Dim FontSelect As New FontDialog

    Public Sub New()
        InitializeComponent()
    End Sub

End Class
