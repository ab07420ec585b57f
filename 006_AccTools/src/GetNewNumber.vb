''' <summary>A small dialog that asks for a number.</summary>
Public Class GetNewNumber
    Inherits BaseForm

    ''' <summary>
    ''' The controls are built and placed by hand in the constructor, with no designer file;
    ''' ShowDialog fills lblPrompt and txtNumber before each showing.
    ''' </summary>
    Private ReadOnly lblPrompt As New Label
    Private ReadOnly txtNumber As New NumericUpDown
    Private ReadOnly btnOk As New Button
    Private ReadOnly btnCancel As New Button

    Public Sub New()
        MyBase.New()
        lblPrompt.SetBounds(10, 10, 300, 40)
        txtNumber.SetBounds(10, 55, 150, 24)
        txtNumber.Minimum = 0
        txtNumber.Maximum = Decimal.MaxValue
        ' DialogResult on each button closes the modal dialog with that result without a Click
        ' handler, and AcceptButton and CancelButton give Enter and Esc the same results.
        btnOk.Text = "تأیید" : btnOk.DialogResult = DialogResult.OK : btnOk.SetBounds(140, 90, 80, 28)
        btnCancel.Text = "انصراف" : btnCancel.DialogResult = DialogResult.Cancel : btnCancel.SetBounds(230, 90, 80, 28)
        Controls.AddRange(New Control() {lblPrompt, txtNumber, btnOk, btnCancel})
        AcceptButton = btnOk
        CancelButton = btnCancel
        ClientSize = New Size(320, 128)
        FormBorderStyle = FormBorderStyle.FixedDialog
        MaximizeBox = False
        MinimizeBox = False
        RightToLeftLayout = True
        StartPosition = FormStartPosition.CenterParent
    End Sub

    ''' <summary>Asks for a number (shown first: Default); on OK the number typed is given back in Number.</summary>
    Public Overloads Function ShowDialog(ByRef Number As Long, ByVal Prompt As String, ByVal [Default] As Long) As DialogResult
        lblPrompt.Text = Prompt
        ' NumericUpDown throws ArgumentOutOfRangeException for a Value below its Minimum of 0, so
        ' a negative Default is shown as 0, e.g. -5 shows 0.
        txtNumber.Value = Math.Max(0, [Default])
        txtNumber.Select(0, txtNumber.Text.Length)
        Dim r As DialogResult = MyBase.ShowDialog()
        ' Number is written only on OK; after Cancel the caller's variable keeps what it held.
        If r = DialogResult.OK Then Number = CLng(txtNumber.Value)
        Return r
    End Function
End Class
