''' <summary>A small "working..." sign over a form, shown while it loads its list.</summary>
Public NotInheritable Class WaitSpinner

    Private Shared _Form As Form

    Private Sub New()
    End Sub

    ''' <summary>Shows the sign in the middle of Owner.</summary>
    Public Shared Sub Show(ByVal Owner As Control)
        ' Any earlier sign is removed first, so a second Show replaces the sign instead of adding
        ' another.
        Hide()
        Dim f As New Form With {.FormBorderStyle = FormBorderStyle.None, .ShowInTaskbar = False, .TopMost = True, .StartPosition = FormStartPosition.Manual,
            .Size = New Size(200, 56), .BackColor = Color.LightYellow, .RightToLeft = RightToLeft.Yes, .Font = New Font("Tahoma", 9.0!)}
        f.Controls.Add(New Label With {.Text = "در حال بارگذاری...", .Dock = DockStyle.Fill, .TextAlign = ContentAlignment.MiddleCenter})
        f.Controls.Add(New ProgressBar With {.Style = ProgressBarStyle.Marquee, .MarqueeAnimationSpeed = 30, .Dock = DockStyle.Bottom, .Height = 14})
        ' An Owner that is Nothing or has no window handle yet falls back to the primary screen's
        ' working area.
        Dim area As Rectangle = If(Owner IsNot Nothing AndAlso Owner.IsHandleCreated, Owner.RectangleToScreen(Owner.ClientRectangle), Screen.PrimaryScreen.WorkingArea)
        ' For example, an area with Left 100 and Width 800 and a form 200 wide gives 100 + (800 −
        ' 200) \ 2 = 400.
        f.Location = New Point(area.Left + (area.Width - f.Width) \ 2, area.Top + (area.Height - f.Height) \ 2)
        _Form = f
        f.Show()
        f.Refresh()
        ' The form is refreshed and messages are handled once, so the sign is drawn before the
        ' caller starts loading.
        Application.DoEvents()
    End Sub

    ''' <summary>Takes the sign away.</summary>
    Public Shared Sub Hide()
        ' With no sign shown, this does nothing.
        If _Form Is Nothing Then Return
        _Form.Close()
        _Form.Dispose()
        _Form = Nothing
    End Sub
End Class
