''' <summary>A combo box whose items can be searched by typing when Searchable.</summary>
Public Class AzCombobox
    Inherits ComboBox

    Private _Searchable As Boolean

    ''' <summary>True: the text can be typed and the list suggests and completes items; False: a plain drop-down list.</summary>
    Public Property Searchable() As Boolean
        Get
            Return _Searchable
        End Get
        Set(ByVal value As Boolean)
            _Searchable = value
            If value Then
                DropDownStyle = ComboBoxStyle.DropDown
                AutoCompleteMode = AutoCompleteMode.SuggestAppend
                AutoCompleteSource = AutoCompleteSource.ListItems
            Else
                AutoCompleteMode = AutoCompleteMode.None
                DropDownStyle = ComboBoxStyle.DropDownList
            End If
        End Set
    End Property

    ''' <summary>Typed text that matches no item leaves the current item chosen.</summary>
    Protected Overrides Sub OnValidating(ByVal e As System.ComponentModel.CancelEventArgs)
        If _Searchable AndAlso DropDownStyle = ComboBoxStyle.DropDown Then
            Dim i As Integer = FindStringExact(Text)
            If i < 0 Then i = FindString(Text)
            If i >= 0 Then
                SelectedIndex = i
            ElseIf SelectedIndex >= 0 Then
                Text = GetItemText(SelectedItem)
            End If
        End If
        MyBase.OnValidating(e)
    End Sub
End Class
