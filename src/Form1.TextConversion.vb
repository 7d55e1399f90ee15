' Converts text in TextBox1 between full-width and half-width forms, changes its line spacing and
' line endings, and handles small toolbar and menu toggles for the form. Each text command works
' on the selection if there is one and on the whole text otherwise. A converted selection is
' handed to Form2 through phrasei and phraseInsert. Converted whole text replaces TextBox1.Text,
' and the caret moves to the end. The toggles flip a control's state and record it in configdata,
' so those slots must exist before the handlers run.
Imports System.Text.RegularExpressions

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    'Windows フォーム デザイナーで必要です。

    Public Sub ZenkakuHankaku(ByVal zenHanKbn As Integer)
        Dim wkSt As String
        If TextBox1.SelectedText.Length >= 1 Then
            wkSt = TextBox1.SelectedText
        Else
            wkSt = TextBox1.Text
        End If

        ' A zenHanKbn of 0 narrows the text, and any other value widens it.
        If zenHanKbn = 0 Then
            wkSt = abc123ToHankaku(wkSt)
        Else
            wkSt = abc123ToZenkaku(wkSt)
        End If

        If TextBox1.SelectedText.Length >= 1 Then

            Form2.phrasei = wkSt
            Form2.phraseInsert()

        Else
            TextBox1.Text = wkSt
            ' Setting Text resets the caret, so it is put back at the end and scrolled into view.
            TextBox1.Select(TextBox1.Text.Length, 0)
            TextBox1.ScrollToCaret()
        End If

    End Sub
    Public Shared Function abc123ToHankaku(ByVal s As String) As String
        ' The regex limits StrConv to runs of full-width digits, letters, colon, comma, hyphen and
        ' ideographic space. Other full-width characters, such as katakana, are left alone. For
        ' example, "ＡＢ１，２" matches as one run and becomes "AB1,2".
        Dim rg As New Regex("[０-９Ａ-Ｚａ-ｚ：，－\u3000]+")

        ' The regex pass runs first, so the chained Replace calls only meet punctuation outside
        ' the character class. The colon, comma, hyphen and space entries then find nothing left
        ' to change.
        Return rg.Replace(s, AddressOf myReplacer) _
                .Replace("！", "!") _
                .Replace(ChrW(&H201D), """") _
                .Replace("＃", "#") _
                .Replace("＄", "$") _
                .Replace("％", "%") _
                .Replace("＆", "&") _
                .Replace("＇", "'") _
                .Replace("（", "(") _
                .Replace("）", ")") _
                .Replace("＊", "*") _
                .Replace("＋", "+") _
                .Replace("，", ",") _
                .Replace("－", "-") _
                .Replace("．", ".") _
                .Replace("／", "/") _
                .Replace("：", ":") _
                .Replace("；", ";") _
                .Replace("＜", "<") _
                .Replace("＝", "=") _
                .Replace("＞", ">") _
                .Replace("？", "?") _
                .Replace("＠", "@") _
                .Replace("［", "[") _
                .Replace("＼", "\") _
                .Replace("］", "]") _
                .Replace("＾", "^") _
                .Replace("＿", "_") _
                .Replace("｀", "`") _
                .Replace("｛", "{") _
                .Replace("｜", "|") _
                .Replace("｝", "}") _
                .Replace(ChrW(&H3000), " ") _
                .Replace("・", "･")
    End Function

    Public Shared Function myReplacer(ByVal m As Match) As String
        ' Each match is narrowed as a whole through the Visual Basic StrConv helper. Locale 0 is
        ' passed as the locale argument.
        Return StrConv(m.Value, _
                            VbStrConv.Narrow, 0)
    End Function

    Public Shared Function abc123ToZenkaku(ByVal s As String) As String
        Dim rg As New Regex("[0-9A-Za-z :,-]+")

        ' After widening, no ASCII characters from the class remain, so the later space, comma,
        ' colon and hyphen replacements have nothing to match.
        Return rg.Replace(s, AddressOf myReplacer2) _
                .Replace("!", "！") _
                .Replace("""", ChrW(&H201D)) _
                .Replace("#", "＃") _
                .Replace("$", "＄") _
                .Replace("%", "％") _
                .Replace("&", "＆") _
                .Replace("'", "＇") _
                .Replace("(", "（") _
                .Replace(")", "）") _
                .Replace("*", "＊") _
                .Replace("+", "＋") _
                .Replace(",", "，") _
                .Replace("-", "－") _
                .Replace(".", "．") _
                .Replace("/", "／") _
                .Replace(":", "：") _
                .Replace(";", "；") _
                .Replace("<", "＜") _
                .Replace("=", "＝") _
                .Replace(">", "＞") _
                .Replace("?", "？") _
                .Replace("@", "＠") _
                .Replace("[", "［") _
                .Replace("\", "＼") _
                .Replace("]", "］") _
                .Replace("^", "＾") _
                .Replace("_", "＿") _
                .Replace("`", "｀") _
                .Replace("{", "｛") _
                .Replace("|", "｜") _
                .Replace("}", "｝") _
                .Replace(" ", ChrW(&H3000)) _
                .Replace("･", "・")
    End Function
    Public Shared Function myReplacer2(ByVal m As Match) As String
        Return StrConv(m.Value, _
                            VbStrConv.Wide, 0)
    End Function

    Private Sub 履歴クリアToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 履歴クリアToolStripMenuItem.Click
        ' Clears entries from the front and stops at the first empty one, so it relies on the
        ' history being filled contiguously. If configdata(34) is 0, nothing is cleared before the
        ' list is rebuilt.
        For i As Integer = 0 To configdata(34) - 1
            If fileOpenHistory(i) <> "" Then
                fileOpenHistory(i) = ""
            Else
                Exit For
            End If
        Next
        rirekiTsukuru()
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        ChangeRirekiOrButton()
    End Sub

    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        ChangeRirekiOrButton()
    End Sub

    Private Sub ChangeRirekiOrButton()
        ' configdata(36) records the panel state, 1 when expanded and 0 when collapsed. Before
        ' collapsing, the current splitter width is saved in configdata(32) so that expanding can
        ' restore it. Button4 shows only while the panel is collapsed to 25 pixels.
        If configdata(36) = 0 Then
            configdata(36) = 1
            Button4.Visible = False
            SplitContainer1.IsSplitterFixed = False
            SplitContainer1.SplitterDistance = configdata(32)
        Else
            configdata(32) = SplitContainer1.SplitterDistance
            configdata(36) = 0
            Button4.Visible = True
            SplitContainer1.IsSplitterFixed = True
            SplitContainer1.SplitterDistance = 25
        End If
        ' Focus returns to the editor whichever button was pressed.
        TextBox1.Focus()
    End Sub

    Private Sub ToolStripLabel1_Click(sender As Object, e As EventArgs) Handles ToolStripLabel1.Click
        ' Any text other than the first name falls through to "Shift_JIS", so an unexpected label
        ' value resets to it.
        If ToolStripLabel1.Text = "Shift_JIS" Then
            ToolStripLabel1.Text = "UTF-8"
        Else
            ToolStripLabel1.Text = "Shift_JIS"
        End If
        configdata(3) = ToolStripLabel1.Text
    End Sub

    Private Sub ToolStripLabel6_Click(sender As Object, e As EventArgs) Handles ToolStripLabel6.Click
        If ToolStripLabel6.Text = "MS Gothic" Then
            ToolStripLabel6.Text = "Meiryo UI"
        Else
            ToolStripLabel6.Text = "MS Gothic"
        End If
        configdata(38) = ToolStripLabel6.Text
        configdata(14) = ToolStripLabel6.Text

        ' Only the face changes on the two text boxes, which keep TextBox1's current size. The
        ' grid is always set to 9 points using the name just stored in configdata(14).
        TextBox1.Font = New Font(ToolStripLabel6.Text, TextBox1.Font.Size)
        ScTextBox1.Font = New Font(ToolStripLabel6.Text, TextBox1.Font.Size)
        DataGridView1.Font = New System.Drawing.Font(configdata(14).ToString, 9)
    End Sub

    Private Sub 行間を詰める改行文字x2改行文字x1に置換ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 行間を詰める改行文字x2改行文字x1に置換ToolStripMenuItem.Click
        Dim wkSt As String
        If TextBox1.SelectedText.Length >= 1 Then
            wkSt = TextBox1.SelectedText
        Else
            wkSt = TextBox1.Text
        End If

        ' A single Replace pass scans without overlap, so each run of line breaks is roughly
        ' halved. For example, three CRLFs in a row become two, not one.
        wkSt = wkSt.Replace(vbCrLf & vbCrLf, vbCrLf)

        If TextBox1.SelectedText.Length >= 1 Then

            Form2.phrasei = wkSt
            Form2.phraseInsert()

        Else
            TextBox1.Text = wkSt
            TextBox1.Select(TextBox1.Text.Length, 0)
            TextBox1.ScrollToCaret()
        End If
    End Sub

    Private Sub 行間を広げる改行文字x1改行文字x2へ置換ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 行間を広げる改行文字x1改行文字x2へ置換ToolStripMenuItem.Click
        Dim wkSt As String
        If TextBox1.SelectedText.Length >= 1 Then
            wkSt = TextBox1.SelectedText
        Else
            wkSt = TextBox1.Text
        End If
        If TextBox1.SelectedText.Length >= 1 Then

            ' Every CRLF is doubled, including ones that already form blank lines. For example,
            ' two consecutive breaks become four.
            wkSt = wkSt.Replace(vbCrLf, vbCrLf & vbCrLf)
            Form2.phrasei = wkSt
            Form2.phraseInsert()

        Else
            wkSt = wkSt.Replace(vbCrLf, vbCrLf & vbCrLf)
            TextBox1.Text = wkSt
            TextBox1.Select(TextBox1.Text.Length, 0)
            TextBox1.ScrollToCaret()

        End If
    End Sub

    Private Sub 行間を完全に詰めるToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 行間を完全に詰めるToolStripMenuItem.Click
        Dim wkSt As String
        If TextBox1.SelectedText.Length >= 1 Then
            wkSt = TextBox1.SelectedText
        Else
            wkSt = TextBox1.Text
        End If
        ' Repeats until no double CRLF remains, so any run of breaks collapses to one and all
        ' blank lines disappear. For example, three CRLFs become two, then one.
        While wkSt.IndexOf(vbCrLf & vbCrLf) > -1
            wkSt = wkSt.Replace(vbCrLf & vbCrLf, vbCrLf)
        End While

        If TextBox1.SelectedText.Length >= 1 Then
            Form2.phrasei = wkSt
            Form2.phraseInsert()
        Else
            TextBox1.Text = wkSt
            TextBox1.Select(TextBox1.Text.Length, 0)
            TextBox1.ScrollToCaret()

        End If
    End Sub

    Private Sub ToolStripMenuItem3_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem3.Click
        Dim wkSt As String
        If TextBox1.SelectedText.Length >= 1 Then
            wkSt = TextBox1.SelectedText
        Else
            wkSt = TextBox1.Text
        End If
        ' The order matters. Turning CRLF into LF first keeps its CR from becoming a second break.
        ' Lone CRs then become LF, and finally every LF becomes CRLF. For example, "a" CR "b" LF
        ' "c" CRLF "d" ends with CRLF between each pair of letters.
        wkSt = wkSt.Replace(vbCrLf, vbLf)
        wkSt = wkSt.Replace(vbCr, vbLf)
        wkSt = wkSt.Replace(vbLf, vbCrLf)

        If TextBox1.SelectedText.Length >= 1 Then
            Form2.phrasei = wkSt
            Form2.phraseInsert()
        Else
            TextBox1.Text = wkSt
            TextBox1.Select(TextBox1.Text.Length, 0)
            TextBox1.ScrollToCaret()

        End If

    End Sub

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The base Dispose sits in Finally so it still runs if disposing the components throws.
        ' The components are disposed only on an explicit dispose and only when the container
        ' exists.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
