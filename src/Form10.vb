''' <summary>
''' Puts a line break after every occurrence of a given string in the editor's text (or its
''' selection).
''' </summary>
Public Class Form10

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        kaigyo()
    End Sub

    Private Sub KeyEnter(sender As Object, e As KeyEventArgs) Handles TextBox1.KeyDown
        If e.KeyCode = Keys.Enter Then
            kaigyo()
        End If
    End Sub

    ''' <summary>
    ''' Refuses an empty search string before anything else, since String.Replace throws on an empty
    ''' old value and Me.Close is never reached.
    ''' </summary>
    Private Sub kaigyo()
        If TextBox1.Text = "" Then
            MessageBox.Show("改行する文字列が入力されていません。", "確認")
            Exit Sub
        End If

        Dim honbun As String

        If Form1.TextBox1.SelectedText.Length >= 1 Then
            honbun = Form1.TextBox1.SelectedText
        Else
            honbun = Form1.TextBox1.Text
        End If

        ' Each occurrence gains a CRLF after it: with "," the text "a,b" CRLF "c" becomes "a,"
        ' CRLF "b" CRLF "c".
        honbun = honbun.Replace(TextBox1.Text, TextBox1.Text & vbCrLf)

        If Form1.TextBox1.SelectedText.Length >= 1 Then
            Form2.phrasei = honbun
            Form2.phraseInsert()
        Else
            ' With no selection the whole text is replaced and the caret goes back to the very
            ' start.
            Form1.TextBox1.Text = honbun
            Form1.TextBox1.SelectionStart = 0
            Form1.TextBox1.SelectionLength = 0
        End If
        Me.Close()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
End Class
