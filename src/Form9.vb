''' <summary>
''' Breaks the editor's text (or its selection) every N Shift_JIS bytes. N starts from the brByte
''' setting, Form1.configdata(28), and OK stores the new N there.
''' </summary>
Public Class Form9

    Public Sub New()

        ' この呼び出しはデザイナで必要です。
        InitializeComponent()

        NumericUpDown1.Value = CType(Form1.configdata(28), Decimal)
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        kaigyo()
    End Sub

    Private Sub KeyEnter(sender As Object, e As KeyEventArgs) Handles NumericUpDown1.KeyDown
        If e.KeyCode = Keys.Enter Then
            kaigyo()
        End If
    End Sub

    Private Sub kaigyo()
        Form1.configdata(28) = NumericUpDown1.Value.ToString
        Form1.byteGotoNiKaigyo(NumericUpDown1.Value)
        Me.Close()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
End Class
