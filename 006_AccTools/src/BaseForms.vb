Imports System.ComponentModel

''' <summary>
''' The base of the program's forms: right to left, with the program's font, and F1 opening the
''' help page that the form (or the last report shown) set through SharedData.SetHelpFile.
''' </summary>
Public Class BaseForm
    Inherits Form

    Public Sub New()
        MyBase.New()
        BaseFormSetup(Me)
    End Sub

    ''' <summary>Enter moves to the next control (as Tab does), except on buttons and in boxes of several lines.</summary>
    <System.ComponentModel.DefaultValue(False)>
    Public Property UseStandardNavigation As Boolean

    Protected Overrides Sub OnKeyDown(ByVal e As KeyEventArgs)
        BaseKeyDown(Me, e, UseStandardNavigation)
        MyBase.OnKeyDown(e)
    End Sub

    ''' <summary>
    ''' The keys all the program's forms share: F1 opens the help page; the keys of the form's context menu run
    ''' its items (Mono's Windows Forms does not run a context menu's shortcuts; on Windows the menu takes its
    ''' keys before KeyDown); Enter moves on when StandardNavigation is set.
    ''' </summary>
    Friend Shared Sub BaseKeyDown(ByVal f As Form, ByVal e As KeyEventArgs, ByVal StandardNavigation As Boolean)
        If e.KeyCode = Keys.F1 AndAlso ShowHelpFile(f) Then e.Handled = True
        Dim Item As ToolStripMenuItem = If(f.ContextMenuStrip Is Nothing, Nothing, f.ContextMenuStrip.Items.OfType(Of ToolStripMenuItem).FirstOrDefault(Function(mi) mi.ShortcutKeys <> Keys.None AndAlso mi.ShortcutKeys = e.KeyData))
        If Not e.Handled AndAlso Item IsNot Nothing Then
            Item.PerformClick()
            e.Handled = True
        End If
        If Not e.Handled AndAlso StandardNavigation AndAlso e.KeyData = Keys.Enter AndAlso EnterMovesOn(f.ActiveControl) Then
            f.SelectNextControl(f.ActiveControl, True, True, True, True)
            e.Handled = True
            e.SuppressKeyPress = True
        End If
    End Sub

    ''' <summary>Enter in this control moves on: not on a button, a list or a box of several lines.</summary>
    Friend Shared Function EnterMovesOn(ByVal c As Control) As Boolean
        While TypeOf c Is ContainerControl AndAlso CType(c, ContainerControl).ActiveControl IsNot Nothing
            c = CType(c, ContainerControl).ActiveControl
        End While
        If c Is Nothing OrElse TypeOf c Is ButtonBase OrElse TypeOf c Is DataGridView Then Return False
        If TypeOf c Is TextBoxBase AndAlso CType(c, TextBoxBase).Multiline Then Return False
        Return True
    End Function

    ' Under Mono a button's DialogResult closes a modal form at once, before the button's Click handlers run;
    ' on Windows the form closes after them, so that a handler can refuse the input by setting DialogResult
    ' back to None. The form's own code sets its result through the property below; a result set otherwise
    ' on a modal form comes from a button, and its close is held until that button's Click handlers have run.
    Private Held, Setting As Boolean
    Private HeldResult As DialogResult
    Private ReadOnly HeldButtons As New List(Of Button)

    ''' <summary>The form's result (Form.DialogResult); while a button's result is held, the held one.</summary>
    Public Shadows Property DialogResult As DialogResult
        Get
            Return If(Held, HeldResult, MyBase.DialogResult)
        End Get
        Set(ByVal value As DialogResult)
            If Held Then
                HeldResult = value
                Return
            End If
            Setting = True
            Try
                MyBase.DialogResult = value
            Finally
                Setting = False
            End Try
        End Set
    End Property

    Protected Overrides Sub OnClosing(ByVal e As CancelEventArgs)
        If Not Held AndAlso Not Setting AndAlso Modal AndAlso MyBase.DialogResult <> Windows.Forms.DialogResult.None Then
            HoldFor(Me, MyBase.DialogResult)
            If HeldButtons.Count > 0 Then
                Held = True
                HeldResult = MyBase.DialogResult
                e.Cancel = True
                Return
            End If
        End If
        ' A Click handler's Close() keeps the button's result.
        If Held AndAlso MyBase.DialogResult = Windows.Forms.DialogResult.None Then MyBase.DialogResult = HeldResult
        MyBase.OnClosing(e)
    End Sub

    ''' <summary>Runs Release after the Click handlers of the buttons under Parent that carry Result.</summary>
    Private Sub HoldFor(ByVal Parent As Control, ByVal Result As DialogResult)
        For Each c As Control In Parent.Controls
            If TypeOf c Is Button AndAlso CType(c, Button).DialogResult = Result Then
                AddHandler c.Click, AddressOf Release
                HeldButtons.Add(CType(c, Button))
            End If
            HoldFor(c, Result)
        Next
    End Sub

    ''' <summary>The button's Click handlers have run: the form closes with the result they left, unless None.</summary>
    Private Sub Release(ByVal sender As Object, ByVal e As EventArgs)
        For Each b As Button In HeldButtons
            RemoveHandler b.Click, AddressOf Release
        Next
        HeldButtons.Clear()
        Held = False
        If HeldResult <> Windows.Forms.DialogResult.None Then DialogResult = HeldResult
    End Sub

    ''' <summary>The form settings all the program's forms share.</summary>
    Friend Shared Sub BaseFormSetup(ByVal f As Form)
        f.RightToLeft = RightToLeft.Yes
        f.KeyPreview = True
        f.AutoScaleMode = AutoScaleMode.None
    End Sub

    ''' <summary>Opens the help page set for the program (under the program's Help folder). False when there is none.</summary>
    Friend Shared Function ShowHelpFile(ByVal f As Form) As Boolean
        If String.IsNullOrEmpty(SharedData.HelpFile) Then Return False
        Dim Page As String = IO.Path.Combine(Application.StartupPath, "Help", SharedData.HelpFile.Replace("\"c, IO.Path.DirectorySeparatorChar))
        If Not IO.File.Exists(Page) Then Return False
        Help.ShowHelp(f, Page)
        Return True
    End Function
End Class

''' <summary>The base of the forms drawn with the Telerik controls (RadForm); as BaseForm.</summary>
Public Class BaseFormRad
    Inherits Telerik.WinControls.UI.RadForm

    Public Sub New()
        MyBase.New()
        BaseForm.BaseFormSetup(Me)
    End Sub

    ''' <summary>Enter moves to the next control, as on BaseForm.</summary>
    <System.ComponentModel.DefaultValue(False)>
    Public Property UseStandardNavigation As Boolean

    Protected Overrides Sub OnKeyDown(ByVal e As KeyEventArgs)
        BaseForm.BaseKeyDown(Me, e, UseStandardNavigation)
        MyBase.OnKeyDown(e)
    End Sub
End Class

''' <summary>The base of the forms drawn with the Krypton controls: a KryptonForm with the palette its designers set (BasePalette); as BaseForm.</summary>
Public Class BaseFormKryp
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    ''' <summary>The palette of the form's Krypton controls.</summary>
    Protected WithEvents BasePalette As New ComponentFactory.Krypton.Toolkit.KryptonPalette

    Public Sub New()
        MyBase.New()
        BaseForm.BaseFormSetup(Me)
    End Sub

    ''' <summary>Enter moves to the next control, as on BaseForm.</summary>
    <System.ComponentModel.DefaultValue(False)>
    Public Property UseStandardNavigation As Boolean

    Protected Overrides Sub OnKeyDown(ByVal e As KeyEventArgs)
        BaseForm.BaseKeyDown(Me, e, UseStandardNavigation)
        MyBase.OnKeyDown(e)
    End Sub
End Class
