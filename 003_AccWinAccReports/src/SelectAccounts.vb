''' <summary>
''' The accounts of a ledger drawn for several accounts at once, in acControls(1) to (14) (the first
''' starts with the panel's own account; there is no acControls(0)). The ledger filters read every
''' picker of the form that has an account; Count tells how many have one.
''' </summary>
Public Class SelectAccounts
    Inherits AccWin.AccTools.BaseForm

    Public acControls() As AccWin.AccTools.AccAccountFull

    Public Sub New()
        MyBase.New()
        Me.InitializeComponent()
        acControls = New AccWin.AccTools.AccAccountFull() {Nothing, acAccount1, acAccount2, acAccount3, acAccount4, acAccount5, acAccount6, acAccount7, acAccount8, acAccount9, acAccount10, acAccount11, acAccount12, acAccount13, acAccount14}
    End Sub

    ''' <summary>The number of pickers that hold an account.</summary>
    Public ReadOnly Property Count As Integer
        Get
            Dim n As Integer = 0
            For i As Integer = 1 To acControls.Length - 1
                If acControls(i).SelectedRow IsNot Nothing Then n += 1
            Next
            Return n
        End Get
    End Property

    ''' <summary>Empties every picker.</summary>
    Public Sub Clear()
        For i As Integer = 1 To acControls.Length - 1
            acControls(i).SetSelected(CType(Nothing, DataRow))
        Next
    End Sub

    ''' <summary>
    ''' Lets the user choose the accounts, at the level of Account; the first picker starts with
    ''' Account's choice and gives its choice back to it.
    ''' </summary>
    Public Overloads Sub Show(ByVal Account As AccWin.AccTools.AccAccountFull, ByVal Title As String)
        Me.Text = Title
        For i As Integer = 1 To acControls.Length - 1
            acControls(i).SelectionLevel = Account.SelectionLevel
            acControls(i).AccType = Account.AccType
        Next
        If acControls(1).SelectedRow Is Nothing Then acControls(1).SetSelected(Account.SelectedRow)
        Me.ShowDialog(Me.Owner)
        Account.SetSelected(acControls(1).SelectedRow)
    End Sub

    Private Sub btnClear_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnClear.Click
        Clear()
    End Sub
End Class
