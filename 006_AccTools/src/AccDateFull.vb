Imports System.ComponentModel
Imports FenletorLib

''' <summary>
''' A date box: the date is typed in a masked box, Shamsi (Persian) or Georgian, and read back as
''' DateValue (a PersianDate), GeorgianValue or GeorgianStr. An invalid date is refused when the
''' box is left. + and - (or the arrows with Ctrl) move the date a day.
''' </summary>
<DefaultEvent("Validated")>
Public Class AccDateFull
    Inherits UserControl

    Private WithEvents txtDate As New MaskedTextBox
    Private _Date As New PersianDate
    Private _IsShamsi As Boolean = True
    ''' <summary>The text ShowDate last wrote: while the box shows it, the date is _Date as it stands.</summary>
    Private ShownText As String

    Public Sub New()
        MyBase.New()
        txtDate.Dock = DockStyle.Fill
        txtDate.TextAlign = HorizontalAlignment.Center
        txtDate.BorderStyle = BorderStyle.None
        txtDate.PromptChar = " "c
        txtDate.Mask = "0000/00/00"
        txtDate.RightToLeft = RightToLeft.No
        Controls.Add(txtDate)
        BorderStyle = BorderStyle.FixedSingle
        Size = New Size(100, 24)
        ShowDate()
    End Sub

    ''' <summary>The mask of the box: "0000/00/00" (with the century) or "00/00/00".</summary>
    <DefaultValue("0000/00/00")>
    Public Property Mask As String
        Get
            Return txtDate.Mask
        End Get
        Set(ByVal value As String)
            If String.IsNullOrEmpty(value) Then value = "0000/00/00"
            txtDate.Mask = value
            ShowDate()
        End Set
    End Property

    ''' <summary>The date is typed and shown in the Persian calendar (otherwise in the Georgian).</summary>
    <DefaultValue(True)>
    Public Property IsShamsi As Boolean
        Get
            Return _IsShamsi
        End Get
        Set(ByVal value As Boolean)
            _IsShamsi = value
            ShowDate()
        End Set
    End Property

    <DefaultValue(False)>
    Public Property [ReadOnly] As Boolean
        Get
            Return txtDate.ReadOnly
        End Get
        Set(ByVal value As Boolean)
            txtDate.ReadOnly = value
        End Set
    End Property

    ''' <summary>The mask's year has two digits ("00/00/00").</summary>
    Private ReadOnly Property WithoutCentury As Boolean
        Get
            Dim p() As String = txtDate.Mask.Split("/"c)
            Return p(0).Length < 4 AndAlso p(p.Length - 1).Length < 4
        End Get
    End Property

    ''' <summary>The mask puts the day first ("00/00/0000").</summary>
    Private ReadOnly Property DayFirst As Boolean
        Get
            Dim p() As String = txtDate.Mask.Split("/"c)
            Return p(0).Length < 4 AndAlso p(p.Length - 1).Length = 4
        End Get
    End Property

    ''' <summary>The date; changed in place (Add), it is shown when it is assigned back.</summary>
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public Property DateValue As PersianDate
        Get
            ReadText()
            Return _Date
        End Get
        Set(ByVal value As PersianDate)
            _Date = If(value, New PersianDate)
            ShowDate()
        End Set
    End Property

    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public Property GeorgianValue As Date
        Get
            Return DateValue.GeorgianValue
        End Get
        Set(ByVal value As Date)
            _Date = New PersianDate(value)
            ShowDate()
        End Set
    End Property

    ''' <summary>The Georgian date as "yyyy/MM/dd".</summary>
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public Property GeorgianStr As String
        Get
            Return DateValue.GeorgianStr
        End Get
        Set(ByVal value As String)
            Dim d As New PersianDate
            d.GeorgianStr = value
            _Date = d
            ShowDate()
        End Set
    End Property

    Public Overrides Property Text As String
        Get
            Return txtDate.Text
        End Get
        Set(ByVal value As String)
            txtDate.Text = value
            ReadText()
        End Set
    End Property

    ''' <summary>Moves the date by days.</summary>
    Public Sub AddDay(ByVal Days As Integer)
        ReadText()
        Dim d As New PersianDate(_Date.GeorgianValue)
        d.Add("D", Days)
        _Date = d
        ShowDate()
    End Sub

    Public Sub SelectAll()
        txtDate.SelectAll()
    End Sub

    Private Sub ShowDate()
        txtDate.Text = _Date.Value(_IsShamsi, DayFirst, WithoutCentury, "/")
        ShownText = txtDate.Text
    End Sub

    ''' <summary>Takes the typed text as the date; False (and the date kept) when it is no date.</summary>
    Private Function ReadText() As Boolean
        If txtDate.Text = ShownText Then Return True
        If Not txtDate.MaskCompleted Then Return False
        Dim d As New PersianDate(_Date.GeorgianValue)
        d.Value(_IsShamsi, DayFirst, WithoutCentury, "/") = txtDate.Text
        If d.ErrorValue <> 0 Then Return False
        _Date = d
        Return True
    End Function

    Protected Overrides Sub OnValidating(ByVal e As CancelEventArgs)
        If Not txtDate.ReadOnly AndAlso Not ReadText() Then
            e.Cancel = True
            txtDate.SelectAll()
            Return
        End If
        ShowDate()
        MyBase.OnValidating(e)
    End Sub

    Private Sub txtDate_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles txtDate.KeyDown
        If txtDate.ReadOnly Then Return
        Select Case e.KeyData
            Case Keys.Add, Keys.Control Or Keys.Up
                AddDay(1) : e.Handled = True : e.SuppressKeyPress = True
            Case Keys.Subtract, Keys.Control Or Keys.Down
                AddDay(-1) : e.Handled = True : e.SuppressKeyPress = True
        End Select
        If Not e.Handled Then OnKeyDown(e)
    End Sub

    Private Sub txtDate_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles txtDate.KeyPress
        OnKeyPress(e)
    End Sub

    Private Sub txtDate_Enter(ByVal sender As Object, ByVal e As EventArgs) Handles txtDate.Enter
        BeginInvoke(New MethodInvoker(AddressOf txtDate.SelectAll))
    End Sub

    Protected Overrides Sub OnGotFocus(ByVal e As EventArgs)
        MyBase.OnGotFocus(e)
        txtDate.Focus()
    End Sub

    Protected Overrides Sub OnFontChanged(ByVal e As EventArgs)
        MyBase.OnFontChanged(e)
        txtDate.Font = Font
    End Sub

    Protected Overrides Sub OnBackColorChanged(ByVal e As EventArgs)
        MyBase.OnBackColorChanged(e)
        txtDate.BackColor = BackColor
    End Sub

    Protected Overrides Sub OnForeColorChanged(ByVal e As EventArgs)
        MyBase.OnForeColorChanged(e)
        txtDate.ForeColor = ForeColor
    End Sub
End Class
