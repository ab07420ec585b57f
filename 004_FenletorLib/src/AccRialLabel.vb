Imports System.ComponentModel

''' <summary>A read-out of an amount: a text box showing Value with thousands separators.</summary>
Public Class AccRialLabel
    Inherits TextBox

    Private _Value As Decimal
    Private _Setting As Boolean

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
            _Setting = True
            Text = NumberText.Format(value, True)
            _Setting = False
        End Set
    End Property

    ''' <summary>Text set directly (a number or any words) is shown as given; a number in it becomes Value.</summary>
    Protected Overrides Sub OnTextChanged(ByVal e As EventArgs)
        If Not _Setting Then
            Dim v As Decimal
            If NumberText.TryParse(Text, v) Then _Value = v
        End If
        MyBase.OnTextChanged(e)
    End Sub
End Class
