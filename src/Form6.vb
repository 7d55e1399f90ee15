Imports System.IO

''' <summary>
''' Changes how many multi-line templates there are (Form1.tenpuresuu). Each new slot gets an
''' empty text\tpN.txt when it has no file yet, and the template list is read again.
''' </summary>
Public Class Form6

    Public Sub New()

        ' この呼び出しはデザイナで必要です。
        InitializeComponent()

        NumericUpDown1.Value = CType(Form1.tenpuresuu.Text, Decimal)
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        henkou()
    End Sub

    Private Sub KeyEnter(sender As Object, e As KeyEventArgs) Handles NumericUpDown1.KeyDown
        If e.KeyCode = Keys.Enter Then
            henkou()
        End If
    End Sub

    Private Sub henkou()
        Form1.tenpuresuu.Text = NumericUpDown1.Value.ToString
        For i As Integer = 1 To NumericUpDown1.Value
            Dim tp As String = Path.Combine("text", "tp" & i.ToString & ".txt")
            If Not File.Exists(tp) Then
                Dim mkfl As New StreamWriter(tp, False, System.Text.Encoding.GetEncoding("shift_jis"))
                mkfl.Write("")
                mkfl.Close()
            End If
        Next
        Form1.labelrenewal = 2
        Form1.labelname()
        Me.Close()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
End Class
