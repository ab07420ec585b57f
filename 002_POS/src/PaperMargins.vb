''' <summary>
''' A print-margin preview window: a panel is drawn at a scale set by PaperMultiplier, and whenever
''' any of the four margin inputs changes, the panel is resized and padded from them. The window is
''' then resized around the panel, centered on the screen, and the inputs are moved to sit beside
''' the panel's edges.
''' </summary>
Public Class PaperMargins
    ''' <summary>
    ''' Pixels per margin unit; a width value of 100 gives a 300-pixel panel.
    ''' </summary>
    Private Multiplier As Integer = 3
    Private Const PaperHeight As Integer = 400

    Property PaperMultiplier() As Integer
        Get
            Return Multiplier
        End Get
        Set(ByVal value As Integer)
            Multiplier = value
        End Set
    End Property

    Private Sub PaperMargins_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        pnlPaper.Size = New Size(pnlPaper.Width, PaperHeight)

        txtWidth.ReadOnly = False
        txtWidth.Enabled = True
    End Sub

    Private Sub txtUp_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtUp.ValueChanged, txtLeft.ValueChanged, txtWidth.ValueChanged, txtRight.ValueChanged
        ' While hidden, changes are ignored, so setting values before showing causes no layout
        ' work.
        If Not Me.Visible Then
            Exit Sub
        End If
        pnlPaper.Size = New Size(Multiplier * txtWidth.Value, PaperHeight)
        pnlPaper.Padding = New Padding(Multiplier * txtLeft.Value, Multiplier * txtUp.Value, Multiplier * txtRight.Value, 0)

        Dim W As Integer = Me.ClientSize.Width
        ' Fixed space surrounds the panel: a 300-wide panel makes the client area 480 wide.
        Me.ClientSize = New Size(120 + 60 + pnlPaper.Size.Width, 128 + 45 + pnlPaper.Size.Height)
        Me.Left = (My.Computer.Screen.WorkingArea.Width - Me.ClientSize.Width) / 2
        Me.Top = (My.Computer.Screen.WorkingArea.Height - Me.ClientSize.Height) / 2
        ' Only the top is clamped, keeping the title bar reachable on short screens.
        If Me.Top < 0 Then Me.Top = 0

        ' Side inputs align with the panel's vertical middle, the top input with its horizontal
        ' middle.
        txtLeft.Location = New Point(41, 46 + pnlPaper.Size.Height / 2)
        txtRight.Location = New Point(90 + pnlPaper.Size.Width, 46 + pnlPaper.Size.Height / 2)
        txtUp.Location = New Point(66 + pnlPaper.Size.Width / 2, 45)
    End Sub

End Class
