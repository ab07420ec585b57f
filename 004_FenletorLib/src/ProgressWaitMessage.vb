''' <summary>A modeless wait message with a progress bar: Minimum, Maximum, Value, AddOne.</summary>
Public Class ProgressWaitMessage
    Inherits Form

    ''' <summary>
    ''' The label fills the form and the bar is docked at the bottom. Adding the label first and the
    ''' bar second (see the constructor) lets the bar take its bottom strip before the label fills
    ''' the rest.
    ''' </summary>
    Private ReadOnly lblMessage As New Label With {.Dock = DockStyle.Fill, .TextAlign = ContentAlignment.MiddleCenter}
    Private ReadOnly pbProgress As New ProgressBar With {.Dock = DockStyle.Bottom, .Height = 22, .Style = ProgressBarStyle.Continuous}

    Public Sub New()
        Me.New("")
    End Sub

    Public Sub New(ByVal Message As String)
        FormBorderStyle = FormBorderStyle.FixedSingle
        ControlBox = False
        ShowInTaskbar = False
        TopMost = True
        StartPosition = FormStartPosition.CenterScreen
        RightToLeft = RightToLeft.Yes
        RightToLeftLayout = True
        Font = New Font("Tahoma", 9.0!)
        ClientSize = New Size(360, 80)
        BackColor = Color.LightYellow
        Padding = New Padding(8)
        Controls.Add(lblMessage)
        Controls.Add(pbProgress)
        Me.Message = Message
    End Sub

    Public Property Message() As String
        Get
            Return lblMessage.Text
        End Get
        Set(ByVal value As String)
            lblMessage.Text = value
            ' The label is repainted at once only while the form is shown, because the caller is
            ' usually busy on the UI thread and normal painting would wait.
            If Visible Then lblMessage.Refresh()
        End Set
    End Property

    Public Property Minimum() As Integer
        Get
            Return pbProgress.Minimum
        End Get
        Set(ByVal value As Integer)
            pbProgress.Minimum = value
        End Set
    End Property

    Public Property Maximum() As Integer
        Get
            Return pbProgress.Maximum
        End Get
        Set(ByVal value As Integer)
            pbProgress.Maximum = value
        End Set
    End Property

    ''' <summary>The progress; values outside Minimum..Maximum are held at the nearer end.</summary>
    Public Property Value() As Integer
        Get
            Return pbProgress.Value
        End Get
        Set(ByVal value As Integer)
            ' The value is held inside the range because ProgressBar rejects values outside it.
            ' For example, with 0..100, 150 becomes 100 and -5 becomes 0.
            pbProgress.Value = Math.Max(pbProgress.Minimum, Math.Min(pbProgress.Maximum, value))
            If Visible Then
                pbProgress.Refresh()
                ' DoEvents lets the window handle paint and other pending messages during the
                ' caller's loop, so other user input can also run at this point.
                Application.DoEvents()
            End If
        End Set
    End Property

    ''' <summary>Moves the progress one step on.</summary>
    Public Sub AddOne()
        ' At Maximum, the clamp in Value keeps the bar full.
        Value = pbProgress.Value + 1
    End Sub
End Class
