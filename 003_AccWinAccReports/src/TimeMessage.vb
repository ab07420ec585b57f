''' <summary>
''' Shows a topmost message window that fades out and closes itself. Show strips up to five red tag
''' pairs and five bold tag pairs from the message and records where each span lies in the final
''' text, then colors or bolds those ranges in lblMsg. Timer1 lowers Opacity from 0.95 in steps of
''' 0.05 until it falls below 0.45, then closes and disposes the form; Button1 closes it sooner.
''' </summary>
Public Class TimeMessage

#Region "Show() Overloads"
    Public Overloads Sub Show(ByVal SecondsToWait As Integer, ByVal Message As String, ByVal FontSize As Single)
        lblMsg.Font = New Font("B Traffic", FontSize, FontStyle.Regular, GraphicsUnit.Point, CType(178, Byte))
        Show(SecondsToWait, Message)
    End Sub

    Public Overloads Sub Show(ByVal SecondsToWait As Integer, ByVal Message As String)
        lblMsg.Text = Message

        Opacity = 0.95
        ' About ten ticks fade the form out, so the display lasts roughly SecondsToWait seconds: a
        ' value of 3 gives a 300 ms interval and about 3 s.
        Timer1.Interval = SecondsToWait * 100

        'Format Message ==> mark: bold and color: red
        Dim ii As Integer = lblMsg.Text.IndexOf("<RED>")
        Dim iiS(5), iiL(5) As Integer
        Dim Barr As Integer = 0
        While ii >= 0 AndAlso Barr < 5
            Dim iii As Integer = lblMsg.Text.IndexOf("</RED>", ii)
            ' Tags are removed in place: for "a<RED>bc</RED>d", ii is 1 and iii is 8, the text
            ' becomes "abcd" and the span is start 1, length 2.
            lblMsg.Text = lblMsg.Text.Substring(0, ii) & lblMsg.Text.Substring(ii + 5, iii - ii - 5) & lblMsg.Text.Substring(iii + 6)
            iiS(Barr) = ii
            iiL(Barr) = iii - ii - 5
            ii = lblMsg.Text.IndexOf("<RED>")
            Barr += 1
        End While

        Dim BoldS(5), BoldL(5) As Integer
        Dim Bbar As Integer
        ii = lblMsg.Text.IndexOf("<B>")
        While ii >= 0 AndAlso Bbar < 5
            Dim iii As Integer = lblMsg.Text.IndexOf("</B>", ii)
            lblMsg.Text = lblMsg.Text.Substring(0, ii) & lblMsg.Text.Substring(ii + 3, iii - ii - 3) & lblMsg.Text.Substring(iii + 4)
            BoldS(Bbar) = ii
            BoldL(Bbar) = iii - ii - 3

            'modify iiS() and iiL()
            For i As Integer = 0 To Barr - 1
                If iiS(i) + iiL(i) > iii Then
                    If iiS(i) <= ii Then
                        iiL(i) -= 7
                    ElseIf iiS(i) <= iii Then
                        iiL(i) -= 4
                    End If
                ElseIf iiS(i) + iiL(i) > ii Then
                    If iiS(i) <= ii Then
                        iiL(i) -= 3
                    End If
                End If

                If iiS(i) > iii Then
                    iiS(i) -= 7
                ElseIf iiS(i) > ii Then
                    iiS(i) -= 3
                End If
            Next i

            ii = lblMsg.Text.IndexOf("<B>")
            Bbar += 1
        End While

        ' Styling runs only after every tag is gone, so the recorded positions match the final
        ' text; Select(0, 0) leaves no visible selection.
        While Barr > 0
            Barr -= 1
            lblMsg.Select(iiS(Barr), iiL(Barr))
            lblMsg.SelectionColor = Color.Red
            lblMsg.Select(0, 0)
        End While
        While Bbar > 0
            Bbar -= 1
            lblMsg.Select(BoldS(Bbar), BoldL(Bbar))
            lblMsg.SelectionFont = New Font(lblMsg.Font.FontFamily, lblMsg.Font.Size, FontStyle.Bold)
            lblMsg.Select(0, 0)
        End While

        TopMost = True
        Timer1.Enabled = True
        MyBase.Show()
        Refresh()
    End Sub
#End Region

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Opacity -= 0.05
        If Opacity < 0.45 Then
            Timer1.Enabled = False
            Close()
            Dispose()
        End If

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Timer1.Enabled = False
        Close()
    End Sub

End Class
