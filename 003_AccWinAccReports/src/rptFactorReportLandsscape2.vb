Imports System.ComponentModel

''' <summary>
''' Exposes the report's sections and parameters as typed read-only properties. Each property
''' indexes straight into ReportDefinition.Sections or DataDefinition.ParameterFields of the
''' inherited ReportClass. The layout those collections come from is named by the overridden
''' resource properties below.
''' </summary>
Public Class rptFactorReportLandsscape2
    Inherits Global.CrystalDecisions.CrystalReports.Engine.ReportClass

    ''' <summary>
    ''' Wrapper around the embedded layout rptFactorReportLandsscape2.rpt. This layout has no cached
    ''' companion here, so viewers use this class directly.
    ''' </summary>
    Public Sub New()
        ' Only the base constructor runs, so nothing is set here. Sections and parameter fields
        ' come from whatever layout the resource-name properties point to.
        MyBase.New()
    End Sub

    ''' <summary>
    ''' The getter always returns the same constant, so assigning a different name to this property
    ''' never changes which layout is used.
    ''' </summary>
    Public Overrides Property ResourceName() As String
        Get
            ' The setter ignores its value. The name must match the embedded file exactly.
            Return "rptFactorReportLandsscape2.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property


    ''' <summary>
    ''' Always reports True, and the empty setter discards any assignment, the same as the two
    ''' resource-name properties.
    ''' </summary>
    Public Overrides Property NewGenerator() As Boolean
        Get
            ' A fixed literal, so no caller can switch this flag to False through the property.
            Return True
        End Get
        Set(ByVal value As Boolean)

        End Set
    End Property


    ''' <summary>
    ''' This string is "AccWin.AccReports." followed by the exact value ResourceName returns. If the
    ''' two are edited separately, they stop naming the same embedded file.
    ''' </summary>
    Public Overrides Property FullResourceName() As String
        Get
            ' Namespace plus file name. Renaming the layout or the namespace requires updating
            ' this string.
            Return "AccWin.AccReports.rptFactorReportLandsscape2.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property


    ''' <summary>
    ''' Hidden from the property grid and from designer serialization; the section is read from the
    ''' loaded layout each time.
    ''' </summary>
    <Browsable(False), _
     DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section1() As Global.CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Indexes 0 to 5 follow the layout's section order. Moving or adding sections changes
            ' what each property returns.
            Return Me.ReportDefinition.Sections(0)
        End Get
    End Property

    ''' <summary>
    ''' Every section accessor repeats the same pattern as Section1. Only the index differs, and
    ''' each call reads the collection again instead of storing the result.
    ''' </summary>
    <Browsable(False), _
     DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section2() As Global.CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Second section in layout order.
            Return Me.ReportDefinition.Sections(1)
        End Get
    End Property

    <Browsable(False), _
     DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property PageHeaderSection1() As Global.CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Despite the different naming style, this is simply position 2. The property name is
            ' not checked against the section's own name, so only the index decides what is
            ' returned.
            Return Me.ReportDefinition.Sections(2)
        End Get
    End Property

    <Browsable(False), _
     DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section3() As Global.CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Fourth section in layout order.
            Return Me.ReportDefinition.Sections(3)
        End Get
    End Property

    <Browsable(False), _
     DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section4() As Global.CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Fifth section in layout order.
            Return Me.ReportDefinition.Sections(4)
        End Get
    End Property

    <Browsable(False), _
     DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section5() As Global.CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Index 5 is the highest section this class reads. Sections placed after it in the
            ' layout have no typed accessor here and must be reached through
            ' ReportDefinition.Sections directly.
            Return Me.ReportDefinition.Sections(5)
        End Get
    End Property

    ''' <summary>
    ''' Returns the IParameterField object itself, not its value. Callers read or set values through
    ''' that interface, and a reordered layout would silently hand them a different parameter.
    ''' </summary>
    <Browsable(False), _
     DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_PrintDate() As Global.CrystalDecisions.Shared.IParameterField
        Get
            ' Parameters are bound by position 0 to 8, in the same order as the other factor
            ' layouts. The layout must keep that order and hold at least nine parameters.
            Return Me.DataDefinition.ParameterFields(0)
        End Get
    End Property

    <Browsable(False), _
     DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_CoTitle() As Global.CrystalDecisions.Shared.IParameterField
        Get
            ' Position 1; the property name is not matched against the field's name in the layout.
            Return Me.DataDefinition.ParameterFields(1)
        End Get
    End Property

    <Browsable(False), _
     DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_Title() As Global.CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(2)
        End Get
    End Property

    <Browsable(False), _
     DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_Type() As Global.CrystalDecisions.Shared.IParameterField
        Get
            ' Position 3 in the shared factor parameter order.
            Return Me.DataDefinition.ParameterFields(3)
        End Get
    End Property

    <Browsable(False), _
     DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_Banner() As Global.CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(4)
        End Get
    End Property

    <Browsable(False), _
     DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_Description() As Global.CrystalDecisions.Shared.IParameterField
        Get
            ' Position 5 in the shared factor parameter order.
            Return Me.DataDefinition.ParameterFields(5)
        End Get
    End Property

    <Browsable(False), _
     DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_OrderName() As Global.CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(6)
        End Get
    End Property

    <Browsable(False), _
     DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_PersonName() As Global.CrystalDecisions.Shared.IParameterField
        Get
            ' Position 7 in the shared factor parameter order.
            Return Me.DataDefinition.ParameterFields(7)
        End Get
    End Property

    <Browsable(False), _
     DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_UseValue2() As Global.CrystalDecisions.Shared.IParameterField
        Get
            ' Index 8 is the last parameter position this class reads, which is why the layout
            ' must hold at least nine parameters. Any extra parameters have no accessor here.
            Return Me.DataDefinition.ParameterFields(8)
        End Get
    End Property
End Class
