''' <summary>
''' A panel that lays its controls out from the right: a control placed at X (from the left, as
''' the designer writes it) stands at the same distance from the right edge. Docked and anchored
''' layout is left to the panel.
''' </summary>
Public Class RTLPanel
    Inherits Panel

    Private ReadOnly DesignLeft As New Dictionary(Of Control, Integer)
    Private Mirroring As Boolean

    Public Sub New()
        MyBase.New()
        RightToLeft = RightToLeft.Yes
    End Sub

    Protected Overrides Sub OnControlAdded(ByVal e As ControlEventArgs)
        MyBase.OnControlAdded(e)
        DesignLeft(e.Control) = e.Control.Left
        AddHandler e.Control.LocationChanged, AddressOf Child_LocationChanged
    End Sub

    Protected Overrides Sub OnControlRemoved(ByVal e As ControlEventArgs)
        MyBase.OnControlRemoved(e)
        DesignLeft.Remove(e.Control)
        RemoveHandler e.Control.LocationChanged, AddressOf Child_LocationChanged
    End Sub

    ''' <summary>A control moved by code keeps its new place as its place from the right.</summary>
    Private Sub Child_LocationChanged(ByVal sender As Object, ByVal e As EventArgs)
        If Mirroring Then Return
        Dim c As Control = CType(sender, Control)
        If DesignLeft.ContainsKey(c) AndAlso c.Dock = DockStyle.None Then DesignLeft(c) = ClientSize.Width - c.Right
    End Sub

    Protected Overrides Sub OnLayout(ByVal e As LayoutEventArgs)
        MyBase.OnLayout(e)
        If DesignMode OrElse RightToLeft <> RightToLeft.Yes Then Return
        Mirroring = True
        Try
            For Each kv In DesignLeft
                Dim c As Control = kv.Key
                If c.Dock <> DockStyle.None Then Continue For
                If (c.Anchor And (AnchorStyles.Left Or AnchorStyles.Right)) = (AnchorStyles.Left Or AnchorStyles.Right) Then Continue For
                c.Left = ClientSize.Width - kv.Value - c.Width
            Next
        Finally
            Mirroring = False
        End Try
    End Sub
End Class
