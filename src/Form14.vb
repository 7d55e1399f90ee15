''' <summary>
''' Puts an extra line break after every N lines of the editor's text (or its selection).
''' </summary>
Public Class Form14

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        kaigyo()
    End Sub

    Private Sub KeyEnter(sender As Object, e As KeyEventArgs) Handles NumericUpDown1.KeyDown
        If e.KeyCode = Keys.Enter Then
            kaigyo()
        End If
    End Sub

    Private Sub kaigyo()
        Dim honbun As String

        If Form1.TextBox1.SelectedText.Length >= 1 Then
            honbun = Form1.TextBox1.SelectedText
        Else
            honbun = Form1.TextBox1.Text
        End If

        ' With N = 2, "a b c d e" (one per line) becomes "a b", a blank line, "c d", a blank line,
        ' "e". No break is added after the last line.
        Dim gyou() As String = honbun.Split(New String() {vbCrLf}, StringSplitOptions.None)
        Dim kekkabun As String = ""
        For i As Integer = 0 To gyou.Length - 1
            kekkabun &= gyou(i)
            If i < gyou.Length - 1 Then
                kekkabun &= vbCrLf
                If (i + 1) Mod NumericUpDown1.Value = 0 Then kekkabun &= vbCrLf
            End If
        Next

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
