''' <summary>
''' Shows marked text right to left, word by word: &lt;B&gt; bold, &lt;RED&gt; &lt;GRN&gt; &lt;BLU&gt; colours; the marks are not shown.
''' </summary>
Friend Class MarkedText
    Inherits FlowLayoutPanel

    ''' <summary>
    ''' The whole pattern is one capturing group, so Regex.Split returns each mark as a part of its
    ''' own between the text parts, and the Select below can act on it; case is ignored, so
    ''' "&lt;b&gt;" counts as "&lt;B&gt;".
    ''' </summary>
    Private Shared ReadOnly Marks As New System.Text.RegularExpressions.Regex("(</?(?:B|RED|GRN|BLU)>)", System.Text.RegularExpressions.RegexOptions.IgnoreCase)

    Public Sub New(ByVal Text As String, ByVal Width As Integer, ByVal BaseFont As Font)
        FlowDirection = FlowDirection.RightToLeft
        WrapContents = True
        Font = BaseFont
        Me.Width = Width
        ' Bold is a depth count, so nested <B> marks stay bold until each one is closed, and
        ' colours are a stack, so an inner colour wins and closing it brings back the outer one.
        Dim bold As Integer = 0
        Dim colors As New Stack(Of Color)
        Dim last As Label = Nothing
        For Each p As String In Marks.Split(If(Text, ""))
            Select Case p.ToUpperInvariant
                Case "<B>" : bold += 1
                ' An extra </B> cannot push the count below zero.
                Case "</B>" : bold = Math.Max(0, bold - 1)
                Case "<RED>" : colors.Push(Color.Red)
                Case "<GRN>" : colors.Push(Color.Green)
                Case "<BLU>" : colors.Push(Color.Blue)
                ' Any closing colour mark removes the top colour, whichever colour it is; a closer
                ' with nothing open is ignored.
                Case "</RED>", "</GRN>", "</BLU>" : If colors.Count > 0 Then colors.Pop()
                Case Else
                    ' CRLF and lone CR become LF first, so each line break splits exactly once:
                    ' "a\r\nb" gives two lines, not three.
                    Dim lines() As String = p.Replace(vbCrLf, vbLf).Replace(vbCr, vbLf).Split(CChar(vbLf))
                    For i As Integer = 0 To lines.Length - 1
                        ' Each line after the first follows a break. The flow break on the last
                        ' label starts a new row. When the last label already breaks, which is an
                        ' empty line, a one-space label is added so that line still takes up a
                        ' row.
                        If i > 0 Then
                            ' A new line: an empty line keeps its height.
                            If last Is Nothing OrElse GetFlowBreak(last) Then last = AddWord(" ", False, Nothing, False)
                            SetFlowBreak(last, True)
                        End If
                        Dim words() As String = lines(i).Split(New Char() {" "c}, StringSplitOptions.RemoveEmptyEntries)
                        Dim k As Integer = 0
                        While k < words.Length
                            ' Persian words flow one by one; a run of other words (English, numbers) stays one left-to-right piece.
                            Dim w As String = words(k)
                            Dim ltr As Boolean = Not HasRtl(w)
                            ' For example, "قیمت 12 kg است" gives three labels: "قیمت", the
                            ' left-to-right piece "12 kg", and "است".
                            While ltr AndAlso k + 1 < words.Length AndAlso Not HasRtl(words(k + 1))
                                k += 1
                                w &= " " & words(k)
                            End While
                            ' The colour comes from the top of the stack. With no colour open,
                            ' Nothing is passed and the label keeps its default colour.
                            last = AddWord(w, bold > 0, If(colors.Count > 0, colors.Peek, CType(Nothing, Color?)), ltr)
                            k += 1
                        End While
                    Next
            End Select
        Next
        ' The height is measured at the fixed width after all labels are added, so every wrapped
        ' row fits.
        Height = GetPreferredSize(New Size(Width, 0)).Height
    End Sub

    Private Shared Function HasRtl(ByVal w As String) As Boolean
        For Each c As Char In w
            ' These ranges run from the Hebrew block through the extended Arabic blocks, plus the
            ' presentation-form blocks from FB1D to FEFF.
            If (c >= ChrW(&H590) AndAlso c <= ChrW(&H8FF)) OrElse (c >= ChrW(&HFB1D) AndAlso c <= ChrW(&HFEFF)) Then Return True
        Next
        Return False
    End Function

    Private Function AddWord(ByVal w As String, ByVal Bold As Boolean, ByVal c As Color?, ByVal Ltr As Boolean) As Label
        ' MaximumSize limits a long piece to the panel width, so it wraps inside its label; a
        ' height of 0 means no limit. With UseMnemonic off, "&" is shown as typed.
        Dim l As New Label With {.Text = w, .AutoSize = True, .Margin = New Padding(1, 2, 1, 2), .RightToLeft = If(Ltr, RightToLeft.No, RightToLeft.Yes),
            .MaximumSize = New Size(Width, 0), .UseMnemonic = False}
        ' The bold font is built from the panel's font, so it keeps the same face and size.
        If Bold Then l.Font = New Font(Font, FontStyle.Bold)
        If c.HasValue Then l.ForeColor = c.Value
        Controls.Add(l)
        Return l
    End Function

    ''' <summary>Text without its marks.</summary>
    Public Shared Function PlainText(ByVal Text As String) As String
        ' Only the marks are removed; line breaks and spaces stay.
        Return Marks.Replace(If(Text, ""), "")
    End Function
End Class
