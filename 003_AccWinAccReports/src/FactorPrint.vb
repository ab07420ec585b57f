' Declares the designer-managed part of a print form for factor records: it holds the toolbar and
' menu controls, the drawing objects and the mutable state that the form's other members share.
' The form derives from AccTools.BaseFormRad and extends its Dispose so the designer component
' container is released along with the base form. The constructor only runs InitializeComponent,
' so controls are created before any of these fields are used by event handlers. Most fields are
' instance-level and start at fixed defaults; none are reset here after construction.
Imports AccWin.AccTools.Tools
Imports AccWinData
Imports System.Drawing.Printing
Imports AccWin.AccTools
Imports System.Drawing.Text

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FactorPrint : Inherits AccTools.BaseFormRad

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Components are disposed only on an explicit Dispose call (disposing True) and only if
        ' the container was created; on a finalizer pass managed objects are left alone.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base form's Dispose runs in every case, after the container, so base cleanup is
        ' never skipped.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Separators and menu items are declared WithEvents, so Handles clauses on them bind
    ''' automatically when the fields are assigned.
    ''' </summary>
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents miInitialState2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents miSampleForm As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnSaveFile As Windows.Forms.ToolStripButton
    Friend WithEvents btnLoadFile As Windows.Forms.ToolStripButton
    Friend WithEvents miFile As Windows.Forms.ToolStripDropDownButton
    Friend WithEvents ToolStripSeparator6 As Windows.Forms.ToolStripSeparator
    Friend WithEvents txtFileName As Windows.Forms.ToolStripTextBox
    Friend WithEvents فرمت1ToolStripMenuItem As Windows.Forms.ToolStripMenuItem

    ''' <summary>
    ''' Typed row from the dsFactor dataset; it stays Nothing until assigned.
    ''' </summary>
    Dim MainRow As AccWinData.dsFactor.AccFactorRow
    Dim DefineFactor As Boolean
    Dim dsMain As New AccWinData.dsFactor

    Dim DefineType As AccTools.AccTypes.FactorType
    ''' <summary>
    ''' Starts at 20 rather than zero.
    ''' </summary>
    Dim DefineTypeAdd As Integer = 20
    Dim IsAutoPrint As Boolean
    Dim dsDefinition As New AccWinData.dsApplication.SmallListsDataTable
    ''' <summary>
    ''' Holds a batch of factor rows; it is Nothing until assigned, so code using it must check for
    ''' Nothing before indexing.
    ''' </summary>
    Dim MultiFactorRows() As AccWinData.dsFactor.AccFactorRow = Nothing
    ''' <summary>
    ''' Zero-based position into MultiFactorRows, starting at the first row.
    ''' </summary>
    Dim MultiFactorIndex As Integer = 0
    Dim ActiveFactor As FactorDefinitionType = Nothing
    ''' <summary>
    ''' Three slots initialised to empty strings, so indexes 0 to 2 exist from construction and are
    ''' never Nothing.
    ''' </summary>
    Dim Def() As String = {"", "", ""}
    ''' <summary>
    ''' Two comma-separated definition strings embedded as literals; they are used as data and not
    ''' parsed here.
    ''' </summary>
    Dim DefaultDef() As String = _
        {"5242879,6;6;281;198,258;0;22;22,83;0;103;8,26;0;30;5,0;0;25;5,26;6;24;5,0;6;25;5,0;23;281;31,120;28;120;7,100;29;27;5,69;29;30;5,241;41;20;5,124;41;116;12,100;35;10;5,56;35;43;5,43;35;16;5,0;35;42;5,100;41;25;5,0;41;99;5,100;47;25;5,0;47;99;5,0;54;281;30,240;60;40;5,120;59;120;7,100;60;27;5,69;60;30;5,240;72;11;5,120;72;120;11,100;66;10;5,56;66;43;5,43;66;10;5,0;66;42;5,100;72;25;5,0;72;99;5,100;78;25;5,0;78;99;5,0;84;281;65,13,7,33,20,15,20,81,29,0;149;281;21,42,6;191;9;10,0;191;5;10,42;156;50;7,0;156;42;7,42;163;50;7,0;163;42;7,245;151;24;10,144;151;100;10,76;160;205;10,261;170;20;8,0;170;261;8,0;180;140;20,141;180;140;20,B Titr;14;Bold;Point;1,B Nazanin;10;Bold;Point;1,B Koodak;10;Bold;Point;1,Segoe UI;11.25;Bold;Point;178,B Koodak;12;Bold;Point;1,B Koodak;12;Bold;Point;1,Segoe UI;9.75;Bold;Point;178,B Koodak;12;Bold;Point;1,B Koodak;12;Bold;Point;1,B Koodak;12;Bold;Point;1,B Koodak;14;Bold;Point;1,B Koodak;12;Bold;Point;1,B Koodak;14;Bold;Point;1,B Koodak;14;Bold;Point;1,Segoe UI;12;Bold;Point;178,B Koodak;12;Bold;Point;1,,,42;187;5;10,1;187;5;10,42;149;50;7,0;149;42;7,33,20,33,20,16;183;5;10,7;183;5;10,297,210,0,0,0,0,0,43;29;25;5,12;29;30;5,241;35;20;5,210;35;30;5,43;60;25;5,12;60;30;5,240;66;20;5,210;66;30;5,241;29;40;5,90;151;50;10,-984833,/,True,42;153;50;10,1;153;41;10,-1644806,0,220;0;35;5,165;0;55;5,123;10;22;5,104;15;55;5,220;18;35;5,165;18;55;5,220;12;35;5,195;12;25;5,220;6;35;5,165;6;55;5,49;12;32;2,80;10;42;5,26;12;30;5,0;12;25;5,26;18;22;5,0;18;25;5,", _
         "5242879,6;6;281;198,258;0;22;22,83;0;103;8,26;0;30;5,0;0;25;5,26;6;24;5,0;6;25;5,0;23;281;31,120;28;120;7,100;29;27;5,69;29;30;5,241;41;20;5,124;41;116;12,100;35;10;5,56;35;43;5,43;35;16;5,0;35;42;5,100;41;25;5,0;41;99;5,100;47;25;5,0;47;99;5,0;54;281;30,240;60;40;5,120;59;120;7,100;60;27;5,69;60;30;5,240;72;11;5,120;72;120;11,100;66;10;5,56;66;43;5,43;66;10;5,0;66;42;5,100;72;25;5,0;72;99;5,100;78;25;5,0;78;99;5,0;84;281;65,13,7,33,20,15,20,81,29,0;149;281;21,42,6;191;9;10,0;191;5;10,42;156;50;7,0;156;42;7,42;163;50;7,0;163;42;7,245;151;24;10,144;151;100;10,76;160;205;10,261;170;20;8,0;170;261;8,0;180;140;20,141;180;140;20,B Titr;14;Bold;Point;1,B Nazanin;10;Bold;Point;1,B Koodak;10;Bold;Point;1,Segoe UI;11.25;Bold;Point;178,B Koodak;12;Bold;Point;1,B Koodak;12;Bold;Point;1,Segoe UI;9.75;Bold;Point;178,B Koodak;12;Bold;Point;1,B Koodak;12;Bold;Point;1,B Koodak;12;Bold;Point;1,B Koodak;14;Bold;Point;1,B Koodak;12;Bold;Point;1,B Koodak;14;Bold;Point;1,B Koodak;14;Bold;Point;1,Segoe UI;12;Bold;Point;178,B Koodak;12;Bold;Point;1,,,42;187;5;10,1;187;5;10,42;149;50;7,0;149;42;7,33,20,33,20,16;183;5;10,7;183;5;10,297,210,0,0,0,0,0,43;29;25;5,12;29;30;5,241;35;20;5,210;35;30;5,43;60;25;5,12;60;30;5,240;66;20;5,210;66;30;5,241;29;40;5,90;151;50;10,-984833,/,True,42;153;50;10,1;153;41;10,-1644806,0,220;0;35;5,165;0;55;5,123;10;22;5,104;15;55;5,220;18;35;5,165;18;55;5,220;12;35;5,195;12;25;5,220;6;35;5,165;6;55;5,49;12;32;2,80;10;42;5,26;12;30;5,0;12;25;5,26;18;22;5,0;18;25;5,"}
    Dim CreatedFrom As String = String.Empty
    Dim CreatedTo As String = String.Empty
    Dim TaxIns As String = String.Empty
    Dim TaxStatus As String = String.Empty
    Dim IrNumber As Long = 0L
    ''' <summary>
    ''' Width 210 and height 148, in whatever unit the drawing code applies.
    ''' </summary>
    Dim Paper As New Size(210, 148)
    ''' <summary>
    ''' Text drawn with this format is laid out right to left.
    ''' </summary>
    Dim StrFormat As New System.Drawing.StringFormat(StringFormatFlags.DirectionRightToLeft)
    Dim Brsh As New SolidBrush(Color.Black)
    Dim GrayBrsh As New SolidBrush(Color.LightGray)
    ''' <summary>
    ''' Black pen of width 0.5 and, below, a maroon pen of width 1; both are created once and shared
    ''' by every drawing call.
    ''' </summary>
    Dim MyPen As New System.Drawing.Pen(Color.Black, 0.5)
    Dim ActivePen As New System.Drawing.Pen(Color.Maroon, 1)
    ''' <summary>
    ''' Starts at 1, not 0.
    ''' </summary>
    Dim PageCount As Integer = 1
    Dim _IsScreen As Boolean = False
    Dim nText As Integer = 0
    Dim DrawTextCount As Integer = 0
    Public ActiveItem As ActiveItems
    Dim MouseDownStart As Point
    Dim AbortClick As Boolean = False
    Dim Painting As Boolean = False
    Dim BypassKey As Boolean = False
    Dim ZoomRatio As Single = 1
    ''' <summary>
    ''' A single FontDialog per form instance, reused on each font selection so earlier choices stay
    ''' in it.
    ''' </summary>
    Dim FontSelect As New FontDialog
    ''' <summary>
    ''' Starts at -1, a value no real position check would produce before the first update.
    ''' </summary>
    Dim OldY As Integer = -1
    Dim PreviuseMouseLoc As Point
    Dim ActiveID As Long = 0L
    Friend WithEvents miNewDef As ToolStripMenuItem
    ''' <summary>
    ''' ReadOnly and built once from the executable's startup folder plus a FactorPrint subfolder,
    ''' so it does not depend on the current working directory.
    ''' </summary>
    ReadOnly DefFilePath As String = Application.StartupPath & "\FactorPrint"

    ''' <summary>
    ''' InitializeComponent must run first, since the WithEvents controls are Nothing until it
    ''' creates them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
