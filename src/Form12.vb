''' <summary>
''' The adding counterpart of Form11: puts the given text on each line of the editor's text (or its
''' selection), at the line start, at the line end, or after a Shift_JIS byte position.
''' </summary>
Public Class Form12

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        tsuika()
    End Sub

    Private Sub KeyEnter(sender As Object, e As KeyEventArgs) Handles TextBox1.KeyDown
        If e.KeyCode = Keys.Enter Then
            tsuika()
        End If
    End Sub

    Private Sub RadioButton_KeyDown(sender As Object, e As KeyEventArgs) Handles RadioButton1.KeyDown, RadioButton2.KeyDown
        If e.KeyCode = Keys.Enter Then
            TextBox1.Focus()
        End If
    End Sub

    Private Sub RadioButton3_KeyDown(sender As Object, e As KeyEventArgs) Handles RadioButton3.KeyDown
        If e.KeyCode = Keys.Enter Then
            NumericUpDown2.Focus()
        End If
    End Sub

    Private Sub NumericUpDown2_KeyDown(sender As Object, e As KeyEventArgs) Handles NumericUpDown2.KeyDown
        If e.KeyCode = Keys.Enter Then
            TextBox1.Focus()
        End If
    End Sub

    Private Sub tsuika()
        Dim honbun As String

        If Form1.TextBox1.SelectedText.Length >= 1 Then
            honbun = Form1.TextBox1.SelectedText
        Else
            honbun = Form1.TextBox1.Text
        End If

        ' Position 0 falls back to line-start mode, as in Form11.
        If RadioButton3.Checked AndAlso NumericUpDown2.Value = 0 Then RadioButton1.Checked = True

        Dim gyou() As String = honbun.Split(New String() {vbCrLf}, StringSplitOptions.None)
        For n As Integer = 0 To gyou.Length - 1
            If RadioButton1.Checked Then
                gyou(n) = TextBox1.Text & gyou(n)
            ElseIf RadioButton2.Checked Then
                gyou(n) = gyou(n) & TextBox1.Text
            Else
                ' Counts each character's Shift_JIS (code page 932) bytes and adds the text after
                ' the character that reaches the position: "あいう" at byte 3 gives "あい" + text +
                ' "う". A line that never reaches the position is left as it is.
                Dim byteSuu As Integer = 0
                For k As Integer = 0 To gyou(n).Length - 1
                    byteSuu += System.Text.Encoding.GetEncoding(932).GetByteCount(gyou(n).Substring(k, 1))
                    If byteSuu >= NumericUpDown2.Value Then
                        gyou(n) = gyou(n).Insert(k + 1, TextBox1.Text)
                        Exit For
                    End If
                Next
            End If
        Next
        Dim kekkabun As String = String.Join(vbCrLf, gyou)

        If Form1.TextBox1.SelectedText.Length >= 1 Then
            Form2.phrasei = kekkabun
            Form2.phraseInsert()
        Else
            Form1.TextBox1.Text = kekkabun
            Form1.TextBox1.SelectionStart = 0
            Form1.TextBox1.SelectionLength = 0
        End If
        Me.Close()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
End Class
