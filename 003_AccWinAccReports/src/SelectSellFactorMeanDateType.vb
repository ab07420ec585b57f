''' <summary>
''' Shows a dialog where the user picks one of six date and time bases for a report, and whether
''' that answer should be reused. The six option controls are read and set through UserSelection,
''' and a checkbox through RepeatSelection. Callers set both properties, call ShowDialog, then read
''' them back.
''' </summary>
Public Class SelectSellFactorMeanDateType
    Inherits AccWin.AccTools.BaseFormRad

    ''' <summary>
    ''' Both arguments are ignored, and the call just shows the base dialog modally.
    ''' </summary>
    Public Overloads Function ShowDialog(ByVal Num1 As Long, ByVal Num As Long) As DialogResult
        Return MyBase.ShowDialog()
    End Function

    Public Property UserSelection As SelectTypes
        Get
            If cbOrderDate.IsChecked Then
                Return SelectTypes.OrderDate
            ElseIf cbOrderDateBuyTime.IsChecked Then
                Return SelectTypes.OrderDateBuyTime
            ElseIf cbOrderDateSellTime.IsChecked Then
                Return SelectTypes.OrderDateSellTime
            ElseIf cbTruckDate.IsChecked Then
                Return SelectTypes.TruckDate
            ElseIf cbTruckDateBuyTime.IsChecked Then
                Return SelectTypes.TruckDateBuyTime
            Else
                ' Reached when none of the first five options is checked, so an unchecked dialog
                ' also reports TruckDateSellTime.
                Return SelectTypes.TruckDateSellTime
            End If
        End Get
        Set(ByVal value As SelectTypes)
            ' Only the matching control is checked, nothing else is cleared here, and a value
            ' outside the enum changes nothing.
            Select Case value
                Case SelectTypes.OrderDate
                    cbOrderDate.IsChecked = True
                Case SelectTypes.OrderDateBuyTime
                    cbOrderDateBuyTime.IsChecked = True
                Case SelectTypes.OrderDateSellTime
                    cbOrderDateSellTime.IsChecked = True
                Case SelectTypes.TruckDate
                    cbTruckDate.IsChecked = True
                Case SelectTypes.TruckDateBuyTime
                    cbTruckDateBuyTime.IsChecked = True
                Case SelectTypes.TruckDateSellTime
                    cbTruckDateSellTime.IsChecked = True
            End Select
        End Set
    End Property
    Public Property RepeatSelection As Boolean
        Get
            Return cbRepeatAnswer.Checked
        End Get
        Set(ByVal value As Boolean)
            cbRepeatAnswer.Checked = value
        End Set
    End Property

    ''' <summary>
    ''' Values follow declaration order, so TruckDate is 0 and OrderDateBuyTime is 5.
    ''' </summary>
    Public Enum SelectTypes
        TruckDate
        TruckDateSellTime
        TruckDateBuyTime

        OrderDate
        OrderDateSellTime
        OrderDateBuyTime
    End Enum


    Private Sub btnYes_Click(sender As Object, e As EventArgs) Handles btnYes.Click

    End Sub
End Class
