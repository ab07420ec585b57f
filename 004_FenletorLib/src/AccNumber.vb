Imports System.ComponentModel

''' <summary>
''' A text box for an amount: takes digits (Persian or standard), one decimal point and, when
''' AllowNegative, a leading minus; shows thousands separators while typing when AllowThousands.
''' </summary>
Public Class AccNumber
    Inherits TextBox

    Private _Value As Decimal
    Private _Thousands As Boolean = True
    Private _Negative As Boolean = True
    Private _Formatting As Boolean

    Public Sub New()
        Text = "0"
    End Sub

    Public Property AllowThousands() As Boolean
        Get
            Return _Thousands
        End Get
        Set(ByVal value As Boolean)
            _Thousands = value
            ShowValue()
        End Set
    End Property

    Public Property AllowNegative() As Boolean
        Get
            Return _Negative
        End Get
        Set(ByVal value As Boolean)
            _Negative = value
            If Not value AndAlso _Value < 0 Then Me.Value = -_Value
        End Set
    End Property

    <Bindable(True)>
    Public Property Value() As Decimal
        Get
            Return _Value
        End Get
        Set(ByVal value As Decimal)
            If Not _Negative AndAlso value < 0 Then value = -value
            _Value = value
            ShowValue()
        End Set
    End Property

    Private Sub ShowValue()
        Dim s As String = NumberText.Format(_Value, _Thousands)
        If s <> Text Then Text = s
    End Sub

    Protected Overrides Sub OnKeyPress(ByVal e As KeyPressEventArgs)
        If Not Me.ReadOnly AndAlso Not Char.IsControl(e.KeyChar) Then
            Dim c As Char = NumberText.KeyOf(e.KeyChar)
            If Char.IsDigit(c) AndAlso c <= "9"c Then
                e.KeyChar = c
            ElseIf c = "."c AndAlso Not Text.Remove(SelectionStart, SelectionLength).Contains(".") Then
                e.KeyChar = c
            ElseIf c = "-"c AndAlso _Negative AndAlso SelectionStart = 0 AndAlso Not Text.Remove(SelectionStart, SelectionLength).Contains("-") Then
                e.KeyChar = c
            Else
                e.Handled = True
            End If
        End If
        MyBase.OnKeyPress(e)
    End Sub

    Protected Overrides Sub OnTextChanged(ByVal e As EventArgs)
        If Not _Formatting Then
            Dim v As Decimal
            If NumberText.TryParse(Text, v) Then
                If Not _Negative AndAlso v < 0 Then v = -v
                _Value = v
                ' Regrouping sets the text again, and that change is the one reported.
                If _Thousands AndAlso Focused AndAlso Regroup() Then Return
            End If
        End If
        MyBase.OnTextChanged(e)
    End Sub

    ''' <summary>Rewrites the separators of the typed text, keeping the caret at the same digit from the end; False when they were right.</summary>
    Private Function Regroup() As Boolean
        Dim t As String = Text
        Dim intPart As String = t.Replace(",", "")
        Dim frac As String = ""
        Dim dot As Integer = intPart.IndexOf("."c)
        If dot >= 0 Then frac = intPart.Substring(dot) : intPart = intPart.Substring(0, dot)
        Dim sign As String = If(intPart.StartsWith("-"), "-", "")
        intPart = intPart.TrimStart("-"c)
        Dim n As Decimal
        If intPart <> "" AndAlso Decimal.TryParse(intPart, n) Then intPart = n.ToString("#,##0", Globalization.CultureInfo.InvariantCulture)
        Dim s As String = sign & intPart & frac
        If s = t Then Return False
        Dim fromEnd As Integer = t.Length - SelectionStart
        _Formatting = True
        Text = s
        _Formatting = False
        SelectionStart = Math.Max(0, s.Length - fromEnd)
        Return True
    End Function

    Protected Overrides Sub OnLeave(ByVal e As EventArgs)
        ShowValue()
        MyBase.OnLeave(e)
    End Sub
End Class

''' <summary>A text box for a currency amount; an AccNumber.</summary>
Public Class AccCurrency
    Inherits AccNumber
End Class
