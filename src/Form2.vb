' Shows phrases in two grids on two tabs and inserts the chosen phrase into Form1's TextBox1,
' either through a clipboard paste or by splicing it in at the caret; in modes 2 and 3 it only
' copies the phrase to the clipboard. The constructor reads the window size, position, column
' widths and maximized flag from the FORM2 section of an INI file into configdata, and
' configkakikomi writes them back when the form closes. State is shared through Form1:
' phraseTab.Text holds the active tab index, and selectedCellNoPH holds the row that Shown scrolls
' back to and that closing saves.
Imports System.Collections
Imports System.Drawing
Imports System.IO
Imports System.Windows.Forms
Imports Microsoft.VisualBasic
Imports System.Math
Imports Microsoft.Win32
Public Class Form2
    ''' <summary>
    ''' INI values kept by position: 0/1 width/height, 2/3 left/top, 4-7 column widths, 8 maximized
    ''' flag. The order of the Add calls in New fixes these indexes, and configkakikomi reads and
    ''' updates them by the same numbers.
    ''' </summary>
    Dim configdata As New ArrayList

    ''' <summary>
    ''' Built from the application directory, so the INI is found whatever the current directory is.
    ''' </summary>
    Dim iniFilePath As String = My.Application.Info.DirectoryPath + "\data\config1.ini"

    ''' <summary>
    ''' Phrase to insert; the double-click and Enter handlers set it before calling phraseInsert.
    ''' </summary>
    Public phrasei As String = ""

    ''' <summary>
    ''' The "A" entry points are the ANSI versions, so strings are marshalled as ANSI.
    ''' </summary>
    Declare Function GetPrivateProfileString Lib "KERNEL32.DLL" Alias "GetPrivateProfileStringA" (ByVal lpAppName As String, ByVal lpKeyName As String, ByVal lpDefault As String, ByVal lpReturnedString As String, ByVal nSize As Integer, ByVal lpFileName As String) As Integer
    Declare Function WritePrivateProfileString Lib "KERNEL32.DLL" Alias "WritePrivateProfileStringA" (ByVal lpAppName As String, ByVal lpKeyName As String, ByVal lpString As String, ByVal lpFileName As String) As Integer

    ''' <summary>
    ''' Fills a 255-space buffer, lets the API write the value ending in a null char, and returns
    ''' the text before that null; e.g. value "800" puts the null at position 4, so Left returns 3
    ''' chars. A missing key or file yields Defaults.
    ''' </summary>
    Public Function GetIni(ByVal ApName As String, ByVal KeyName As String, ByVal Defaults As String, ByVal Filename As String) As String
        'Get
        Dim stringBuf As String

        stringBuf = Space(255)
        GetPrivateProfileString(ApName, KeyName, Defaults, stringBuf, Len(stringBuf), Filename)
        Return Strings.Left(stringBuf, InStr(stringBuf, vbNullChar) - 1)
    End Function

    ''' <summary>
    ''' The API creates the section and key when absent; its return value is ignored here.
    ''' </summary>
    Public Sub PutIni(ByVal ApName As String, ByVal KeyName As String, ByVal Param As String, ByVal Filename As String)
        '書き込み
        WritePrivateProfileString(ApName, KeyName, Param, Filename)
    End Sub


    Private Sub Form2_Load(sender As Object, e As EventArgs) Handles MyBase.Load
    End Sub

    Public Sub New()
        InitializeComponent()

        ' After the message, reading continues; with no file GetIni returns the defaults, so the
        ' "" checks below keep the designer's sizes and position.
        If File.Exists(iniFilePath) = False Then
            MessageBox.Show("INIファイルが既定の場所にありません！" + vbNewLine + "(既定の場所→" + iniFilePath + ")", "起動エラー！", MessageBoxButtons.OK, MessageBoxIcon.Information)
            ' A form closed in its constructor is disposed before it is shown, so it closes once loaded.
            AddHandler Load, Sub() Me.Close()
        End If

        ' Indexes 0-3: size then location.
        configdata.Add(GetIni("FORM2", "formXs", "", iniFilePath))
        configdata.Add(GetIni("FORM2", "formYs", "", iniFilePath))
        configdata.Add(GetIni("FORM2", "formXc", "", iniFilePath))
        configdata.Add(GetIni("FORM2", "formYc", "", iniFilePath))

        ' Indexes 4-7: two column widths per grid.
        configdata.Add(GetIni("FORM2", "columns10", "", iniFilePath))
        configdata.Add(GetIni("FORM2", "columns11", "", iniFilePath))
        configdata.Add(GetIni("FORM2", "columns20", "", iniFilePath))
        configdata.Add(GetIni("FORM2", "columns21", "", iniFilePath))


        ' Defaulting to "0" rather than "" lets the numeric comparison below convert the string;
        ' "" compared with 1 would throw.
        configdata.Add(GetIni("FORM2", "maximization", "0", iniFilePath)) '最大化されていたか

        '最大化されていた場合は最大化して開始
        If configdata(8) = 1 Then
            Me.WindowState = FormWindowState.Maximized
        End If

        ' Font name comes from Form1's settings at index 14, at a fixed 9 point size.
        DataGridView1.Font = New System.Drawing.Font(Form1.configdata(14).ToString, 9) '一行フレーズのフォントを設定

        ' Size is applied only when both values are stored; the strings convert to Integer
        ' implicitly.
        If Not configdata(0) = "" And Not configdata(1) = "" Then
            Me.Size = New Drawing.Size(configdata(0), configdata(1))
        End If

        If Not configdata(4) = "" Then
            DataGridView1.Columns(0).Width = configdata(4)
        End If
        If Not configdata(5) = "" Then
            DataGridView1.Columns(1).Width = configdata(5)
        End If
        If Not configdata(6) = "" Then
            DataGridView2.Columns(0).Width = configdata(6)
        End If
        If Not configdata(7) = "" Then
            DataGridView2.Columns(1).Width = configdata(7)
        End If

        ' Location is applied only when both coordinates exist and Form1 reports the point on
        ' screen; Manual start position is needed or Windows would ignore Location.
        If Not configdata(2) = "" And Not configdata(3) = "" Then
            If Form1.IsPointOnScreen(configdata(2), configdata(3)) = True Then
                Me.StartPosition = FormStartPosition.Manual
                Me.Location = New Drawing.Point(configdata(2), configdata(3))
            End If
        End If

        ' Second column of each grid drawn in dark green.
        DataGridView1.Columns(1).DefaultCellStyle.ForeColor = Color.FromArgb(0, 128, 0)
        DataGridView2.Columns(1).DefaultCellStyle.ForeColor = Color.FromArgb(0, 128, 0)

        ' phraseTab.Text holds "0" or "1"; Integer.Parse throws on any other text.
        TabControl1.SelectedIndex = Integer.Parse(Form1.phraseTab.Text)
        If Integer.Parse(Form1.phraseTab.Text) = 0 Then
            DataGridView1.Select() '最初のタブ
        Else
            DataGridView2.Select() '2番目のタブ
        End If

    End Sub
    ''' <summary>
    ''' Scrolls the active tab's grid back to row selectedCellNoPH. Row 0 needs no scrolling, so it
    ''' exits early; a row beyond the grid makes the scroll assignment throw, and the stored row is
    ''' reset to 0.
    ''' </summary>
    Public Sub Form2_Shown() Handles Me.Shown
        TabControl1.SelectedIndex = Integer.Parse(Form1.phraseTab.Text)

        If Integer.Parse(Form1.phraseTab.Text) = 0 Then
            If Form1.selectedCellNoPH = 0 Then
                Exit Sub
            Else
                Try
                    DataGridView1.FirstDisplayedScrollingRowIndex = Form1.selectedCellNoPH
                Catch ex As Exception
                    Form1.selectedCellNoPH = 0
                    Exit Sub
                End Try
            End If

            ' Moves the current cell, and so the highlight, to the restored row's first cell.
            DataGridView1.ClearSelection()
            DataGridView1.CurrentCell = DataGridView1.Rows(Form1.selectedCellNoPH).Cells(0) 'アクティブ行を設定
        Else
            If Form1.selectedCellNoPH = 0 Then
                Exit Sub
            Else
                Try
                    DataGridView2.FirstDisplayedScrollingRowIndex = Form1.selectedCellNoPH
                Catch ex As Exception
                    Form1.selectedCellNoPH = 0
                    Exit Sub
                End Try
            End If

            DataGridView2.ClearSelection()
            DataGridView2.CurrentCell = DataGridView2.Rows(Form1.selectedCellNoPH).Cells(0) 'アクティブ行を設定
        End If
        Exit Sub

    End Sub
    ''' <summary>
    ''' Three paths: modes 2/3 copy only; cbKeiyudeInsert "1" pastes through the clipboard;
    ''' otherwise the text is spliced into TextBox1. An empty or Nothing phrase does nothing.
    ''' </summary>
    Public Sub phraseInsert()

        If String.IsNullOrEmpty(phrasei) = False Then

            If Form1.modeFLG = 2 Or Form1.modeFLG = 3 Then

                Clipboard.SetText(phrasei)
                ' The title bar echoes the copied phrase.
                Me.Text = "コピー→" + phrasei

            Else
                Dim phrases As String

                If Form1.cbKeiyudeInsert.Text = "1" Then  'ペーストコピーだった場合

                    ' Clipboard text is saved so it can be put back after the paste.
                    Dim textsave = Clipboard.GetText()


                    ' With Form1 setting 24 at 1, a newline is appended to the phrase.
                    If Form1.configdata(24) = 1 Then
                        ' When the button shows its "off" caption, it is switched to the "on"
                        ' caption only while the clipboard is set, then restored, so the caption
                        ' looks unchanged afterwards.
                        If Form1.ToolStripButton18.Text = "論文王モードをオフにします(CTRL+R)" Then
                            Form1.ToolStripButton18.Text = "論文王モードをオンにします(CTRL+R)"
                            Clipboard.SetText(phrasei + vbNewLine)
                            Form1.ToolStripButton18.Text = "論文王モードをオフにします(CTRL+R)"
                        Else
                            Clipboard.SetText(phrasei + vbNewLine)
                        End If
                    Else
                        If Form1.ToolStripButton18.Text = "論文王モードをオフにします(CTRL+R)" Then
                            Form1.ToolStripButton18.Text = "論文王モードをオンにします(CTRL+R)"
                            Clipboard.SetText(phrasei)
                            Form1.ToolStripButton18.Text = "論文王モードをオフにします(CTRL+R)"
                        Else
                            Clipboard.SetText(phrasei)
                        End If
                    End If


                    ' Paste replaces TextBox1's current selection with the clipboard text.
                    Form1.TextBox1.Paste() 'ペースト
                    ' Only text is put back; with no earlier text the clipboard is cleared, so the
                    ' phrase does not stay on it.
                    If String.IsNullOrEmpty(textsave) = False Then
                        Clipboard.SetText(textsave)
                    Else
                        Clipboard.Clear()
                    End If

                    If Form1.挿入後メインフォームにフォーカスを移すToolStripMenuItem.Checked Then
                        Form1.TextBox1.Focus() 'メイン・テキスト入力エリアにフォーカスを移す
                    End If

                Else
                    ' Splices at SelectionStart, ignoring SelectionLength, so selected text stays.
                    ' E.g. "abcd" with caret 2 and phrase "X" gives "abXcd" with caret 3; with
                    ' setting 24 at 1 it gives "abX" + newline + "cd" with caret 5.
                    Dim pointers As Integer
                    pointers = Form1.TextBox1.SelectionStart

                    Dim phrase_string As String
                    phrase_string = Form1.TextBox1.Text.Substring(0, pointers)

                    If Form1.configdata(24) = 1 Then
                        phrase_string = phrase_string & phrasei & vbNewLine
                    Else
                        phrase_string = phrase_string & phrasei
                    End If

                    Form1.TextBox1.Text = phrase_string + Form1.TextBox1.Text.Substring(pointers)

                    'カーソル位置をテンプレ挿入後の末尾に移動させる
                    Form1.TextBox1.SelectionStart = Len(phrase_string)

                    If Form1.挿入後メインフォームにフォーカスを移すToolStripMenuItem.Checked Then
                        Form1.TextBox1.Focus() 'メイン・テキスト入力エリアにフォーカスを移す
                    End If
                    Form1.TextBox1.ScrollToCaret() 'カーソル位置に移動
                End If

                ' The label shows only the first line plus "…"; e.g. "A" + newline + "B" shows
                ' "A…".
                phrases = phrasei

                If phrasei.IndexOf(vbNewLine) >= 0 Then
                    phrases = phrasei.Remove(phrasei.IndexOf(vbNewLine)) + "…"
                End If
                Form1.Label1.Text = "挿入しました：" + phrases

                'メイン・最終挿入文が直前の挿入と異なる場合、テキスト・フィールドに登録する
                If phrasei <> Form1.ToolStripTextBox2.Text Then
                    Form1.ToolStripTextBox3.Text = phrasei
                End If

            End If
        End If
    End Sub

    ''' <summary>
    ''' Reads the grid's current row, not e.RowIndex. A Nothing cell value leaves phrasei Nothing,
    ''' which phraseInsert ignores.
    ''' </summary>
    Private Sub DataGridView1_CellContentDoubleClick_1(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellContentDoubleClick
        '一行フレーズタブ１

        phrasei = DataGridView1.CurrentRow.Cells(0).Value

        phraseInsert()

    End Sub
    Private Sub DataGridView2_CellContentDoubleClick_1(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView2.CellContentDoubleClick
        '一行フレーズタブ2

        phrasei = DataGridView2.CurrentRow.Cells(0).Value

        phraseInsert()

    End Sub
    ''' <summary>
    ''' Relative path, resolved against the current working directory and opened with its associated
    ''' program.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        System.Diagnostics.Process.Start("text\phrase1.txt")
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        System.Diagnostics.Process.Start("text\phrase2.txt")
    End Sub

    ''' <summary>
    ''' Resets Form1's phrase flag to "0", the same kind of text flag that KeyEnter uses for Form3
    ''' through template.
    ''' </summary>
    Private Sub Form2_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Form1.phrase.Text = "0"
    End Sub

    Private Sub Form2_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Mono's Application.Exit closes Form1 and then raises this event again. Form1 would then
        ' be made anew, so that repeat is skipped.
        If Not Application.OpenForms.OfType(Of Form1).Any() Then Exit Sub
        configkakikomi()
    End Sub
    ''' <summary>
    ''' Writes the window, column and tab state to the INI; it runs from FormClosing.
    ''' </summary>
    Public Sub configkakikomi()
        ' With nothing stored yet, the bounds from before maximizing or minimizing stand for it.
        If configdata(0) = "" Then configdata(0) = RestoreBounds.Width.ToString
        If configdata(1) = "" Then configdata(1) = RestoreBounds.Height.ToString
        If configdata(2) = "" Then configdata(2) = RestoreBounds.Left.ToString
        If configdata(3) = "" Then configdata(3) = RestoreBounds.Top.ToString
        Dim lefti As Integer
        Dim topi As Integer

        ' A negative Left, as when Windows reports a minimized window far off screen, falls back
        ' to the stored position.
        If Me.Left < 0 Then
            lefti = configdata(2)
            topi = configdata(3)
        Else
            lefti = Me.Left
            topi = Me.Top
        End If

        '最大化されていた場合は時の情報を保存する
        Dim formXs, formYs As Integer
        ' Maximized keeps the stored normal size and sets flag 1; minimized keeps the stored size
        ' with the flag unchanged; normal takes the current size and clears the flag.
        If Me.WindowState = FormWindowState.Maximized Then
            formXs = configdata(0)
            formYs = configdata(1)
            configdata(8) = 1
        ElseIf Me.WindowState = FormWindowState.Minimized Then
            formXs = configdata(0)
            formYs = configdata(1)
        Else
            formXs = Me.Width
            formYs = Me.Height
            configdata(8) = 0
        End If

        PutIni("FORM2", "formXs", formXs.ToString, iniFilePath) 'フォームの横幅設定を保存
        PutIni("FORM2", "formYs", formYs.ToString, iniFilePath) 'フォームの縦幅設定を保存
        PutIni("FORM2", "formXc", lefti.ToString, iniFilePath) 'フォームの表示位置X軸を保存
        PutIni("FORM2", "formYc", topi.ToString, iniFilePath) 'フォームの表示位置Y軸を保存
        PutIni("FORM2", "columns10", DataGridView1.Columns(0).Width.ToString, iniFilePath)
        PutIni("FORM2", "columns11", DataGridView1.Columns(1).Width.ToString, iniFilePath)

        PutIni("FORM2", "columns20", DataGridView2.Columns(0).Width.ToString, iniFilePath)
        PutIni("FORM2", "columns21", DataGridView2.Columns(1).Width.ToString, iniFilePath)
        ' configdata(8) may hold a string or an Integer; either converts to the String parameter.
        PutIni("FORM2", "maximization", configdata(8), iniFilePath)

        ' Saves the current row of the active tab's grid for Shown to restore; with no current
        ' cell the exception is swallowed and the old value stays.
        Try 'ページ1か2のどちらが実行されていたかを調べる(Form1に書き込み)
            If Integer.Parse(Form1.phraseTab.Text) = 0 Then
                Form1.selectedCellNoPH = DataGridView1.CurrentCell.RowIndex
            Else
                Form1.selectedCellNoPH = DataGridView2.CurrentCell.RowIndex
            End If
        Catch ex As Exception
        End Try

        ' In mode 2 closing this form ends the application, after the settings are saved.
        If Form1.modeFLG = 2 Then
            Application.Exit()
        End If

    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs)

    End Sub


    ''' <summary>
    ''' Keeps phraseTab in step with the tab; New, Shown, KeyEnter and configkakikomi all read it.
    ''' </summary>
    Private Sub TabControl1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles TabControl1.SelectedIndexChanged
        If TabControl1.SelectedIndex = 0 Then
            DataGridView1.Select()
        Else
            DataGridView2.Select()
        End If
        Form1.phraseTab.Text = TabControl1.SelectedIndex.ToString 'タブ1か2かの情報をテキストボックスに保管
    End Sub

    ''' <summary>
    ''' Shared key handler for both buttons and grids. Enter inserts the current row's phrase of the
    ''' tab named by phraseTab; Handled stops the grid moving down a row.
    ''' </summary>
    Private Sub KeyEnter(sender As Object, e As KeyEventArgs) Handles Button1.KeyDown, Button2.KeyDown, DataGridView1.KeyDown, DataGridView2.KeyDown
        If e.KeyCode = Keys.Enter Then

            If Form1.phraseTab.Text = "0" Then
                If DataGridView1.CurrentRow Is Nothing Then Exit Sub
                phrasei = DataGridView1.CurrentRow.Cells(0).Value
            Else
                If DataGridView2.CurrentRow Is Nothing Then Exit Sub
                phrasei = DataGridView2.CurrentRow.Cells(0).Value
            End If

            phraseInsert()
            e.Handled = True

        End If
        ' F5 and the PictureBox3/Label6 click both call Form1.labelname with labelrenewal 1.
        If e.KeyCode = Keys.F5 Then
            Form1.labelrenewal = 1
            Form1.labelname()
        End If
        ' F7 and F8 both switch tabs; setting SelectedIndex raises SelectedIndexChanged, which
        ' updates phraseTab.
        If e.KeyCode = Keys.F7 Or e.KeyCode = Keys.F8 Then
            If TabControl1.SelectedIndex = 0 Then
                TabControl1.SelectedIndex = 1
                DataGridView2.Focus()
                DataGridView2.Select()
            Else
                TabControl1.SelectedIndex = 0
                DataGridView1.Focus()
                DataGridView1.Select()
            End If
        End If
        If e.KeyCode = Keys.F9 Then '閉じる(F9)
            Me.Close()
        End If
        ' F1 restores Form1 if minimized and focuses its text box.
        If e.KeyCode = Keys.F1 Then
            If Form1.WindowState = FormWindowState.Minimized Then
                Form1.WindowState = FormWindowState.Normal
            End If
            Form1.TextBox1.Focus()
        End If
        ' F3 shows Form3 when template is "0" and marks it "1"; otherwise it brings Form3's grid
        ' to focus.
        If e.KeyCode = Keys.F3 Then
            If Form1.template.Text = "0" Then

                If Form1.サブウィンドウを全面表示ToolStripMenuItem.Checked Then
                    ' With Form1 as owner, Form3 stays above Form1.
                    Form3.Owner = [Form1] '重ね合わせ
                Else
                    Form3.Owner = Nothing    '重ね合わせ解除
                End If

                Form1.labelrenewal = 2
                Form1.labelname()

                Form3.Show()
                Form1.template.Text = "1"
            Else
                If Form3.WindowState = FormWindowState.Minimized Then
                    Form3.WindowState = FormWindowState.Normal
                End If
                Form3.DataGridView1.Focus()
                Form3.DataGridView1.Select()
            End If
            Exit Sub
        End If

    End Sub

    Private Sub PictureBox3_Click(sender As Object, e As EventArgs) Handles PictureBox3.Click, Label6.Click
        Form1.labelrenewal = 1
        Form1.labelname()

    End Sub

    ''' <summary>
    ''' Draws the 1-based row number (row index 0 shows "1") right-aligned and vertically centred in
    ''' the row header, 4 pixels short of the header width.
    ''' </summary>
    Private Sub DataGridView1_RowPostPaint(sender As Object, e As DataGridViewRowPostPaintEventArgs) Handles DataGridView1.RowPostPaint
        Dim rect As New Rectangle(e.RowBounds.Location.X,
            e.RowBounds.Location.Y,
            DataGridView1.RowHeadersWidth - 4,
            DataGridView1.Rows(e.RowIndex).Height)

        TextRenderer.DrawText(e.Graphics,
            (e.RowIndex + 1).ToString(),
            DataGridView1.RowHeadersDefaultCellStyle.Font,
            rect,
            DataGridView1.RowHeadersDefaultCellStyle.ForeColor,
            TextFormatFlags.VerticalCenter Or TextFormatFlags.Right)
    End Sub
    ''' <summary>
    ''' Same row numbering for the second grid.
    ''' </summary>
    Private Sub DataGridView2_RowPostPaint(sender As Object, e As DataGridViewRowPostPaintEventArgs) Handles DataGridView2.RowPostPaint
        Dim rect As New Rectangle(e.RowBounds.Location.X,
            e.RowBounds.Location.Y,
            DataGridView2.RowHeadersWidth - 4,
            DataGridView2.Rows(e.RowIndex).Height)

        TextRenderer.DrawText(e.Graphics,
            (e.RowIndex + 1).ToString(),
            DataGridView2.RowHeadersDefaultCellStyle.Font,
            rect,
            DataGridView2.RowHeadersDefaultCellStyle.ForeColor,
            TextFormatFlags.VerticalCenter Or TextFormatFlags.Right)
    End Sub

    ''' <summary>
    ''' Help text on inserting and editing phrases.
    ''' </summary>
    Private Sub PictureBox5_Click(sender As Object, e As EventArgs) Handles PictureBox5.Click
        MessageBox.Show("【一行テンプレートの挿入】" + vbCrLf +
                        "◆挿入したい一行テンプレート名をダブルクリックして下さい。" + vbCrLf +
                        "(もしくは選択⇒ENTERキー)" + vbCrLf +
                        "選択したテンプレートがテキストボックス内に挿入されます。" + vbCrLf + vbCrLf +
                        "◆一行テンプレートを編集したい場合は、右上の［ページ1編集］ボタンを押してください。" + vbCrLf +
                        "※「【】」で括った行は背景色黒で表示されます(タイトル行で利用ください)。" + vbCrLf +
                        "※また「◆」以降の文字列はコメント列として扱われます。" + vbCrLf + vbCrLf +
                        "◆宛先など、あとで書き換えたい箇所は「■」にしておくと便利です。",
                        "情報",
                        MessageBoxButtons.OK,
                        MessageBoxIcon.Information)
    End Sub
End Class
