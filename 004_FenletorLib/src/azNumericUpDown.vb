''' <summary>A NumericUpDown that takes Persian digits as typed numbers.</summary>
Public Class azNumericUpDown
    Inherits NumericUpDown

    Protected Overrides Sub OnKeyPress(ByVal e As KeyPressEventArgs)
        e.KeyChar = NumberText.KeyOf(e.KeyChar)
        MyBase.OnKeyPress(e)
    End Sub
End Class
