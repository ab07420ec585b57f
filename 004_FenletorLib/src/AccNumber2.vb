Imports System.ComponentModel

''' <summary>A text box for a plain number (no separators): digits, a decimal point and a leading minus.</summary>
Public Class AccNumber2
    Inherits TextBox

    ''' <summary>
    ''' Holds the last number the text parsed to; text that does not parse leaves it as it was.
    ''' </summary>
    Private _Value As Decimal

    Public Sub New()
        Text = "0"
    End Sub

    <Bindable(True)>
    Public Property Value() As Decimal
        Get
            Return _Value
        End Get
        Set(ByVal value As Decimal)
            _Value = value
            Dim s As String = NumberText.Format(value, False)
            If s <> Text Then Text = s
        End Set
    End Property

    Protected Overrides Sub OnKeyPress(ByVal e As KeyPressEventArgs)
        If Not Me.ReadOnly AndAlso Not Char.IsControl(e.KeyChar) Then
            Dim c As Char = NumberText.KeyOf(e.KeyChar)
            ' The text as it will be once the key replaces the selection, so a point or minus
            ' inside the selection can be typed again.
            Dim rest As String = Text.Remove(SelectionStart, SelectionLength)
            ' Char.IsDigit also accepts digits of other scripts, so c <= "9"c keeps only standard
            ' ones from KeyOf; a minus is taken only at the start.
            If (Char.IsDigit(c) AndAlso c <= "9"c) OrElse (c = "."c AndAlso Not rest.Contains(".")) OrElse (c = "-"c AndAlso SelectionStart = 0 AndAlso Not rest.Contains("-")) Then
                e.KeyChar = c
            Else
                e.Handled = True
            End If
        End If
        MyBase.OnKeyPress(e)
    End Sub

    Protected Overrides Sub OnTextChanged(ByVal e As EventArgs)
        Dim v As Decimal
        If NumberText.TryParse(Text, v) Then _Value = v
        MyBase.OnTextChanged(e)
    End Sub

    ''' <summary>
    ''' Writes the text again from the last parsed number, so text that did not parse is replaced by
    ''' it once validated.
    ''' </summary>
    Protected Overrides Sub OnValidated(ByVal e As EventArgs)
        Value = _Value
        MyBase.OnValidated(e)
    End Sub
End Class
