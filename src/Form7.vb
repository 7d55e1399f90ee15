' Provides a line-by-line find-and-replace dialog that works on the main editor text in
' Form1.TextBox1 or, by drag and drop, on whole files rewritten in place. ChikanSuruchika splits
' the chosen text into lines in okikae and nangyou, then chikan filters and replaces each line. In
' mode 0 chikan sends the joined result back to Form1; in mode 1 it puts the result into this
' form's own TextBox1. The drop handler loops over the dropped files, loading each into TextBox1,
' running mode 1, saving the result back and collecting the per-file summary left in chikanKekka.
' Window position, size and maximized state are read from the FORM7 section of the INI file in the
' constructor and written back when the form closes.
Imports System.IO
Imports System.Text
Imports System.Globalization

Public Class Form7
    ''' <summary>
    ''' Lines of the text being processed, filled by ChikanSuruchika and read by index in chikan,
    ''' with nangyou holding their count.
    ''' </summary>
    Dim okikae As New ArrayList
    Dim nangyou As Integer = 0
    Dim kekkabun As String
    Dim shorimoji As String
    ''' <summary>
    ''' INI values by index: 0 width, 1 height, 2 left, 3 top, 4 maximized flag. The stored width
    ''' and height are only used as fallbacks in configkakikomi.
    ''' </summary>
    Dim configdata As ArrayList = New ArrayList
    Public openedfilepath As String = ""
    ''' <summary>
    ''' Summary for the most recent mode-1 run, appended after each file path by the drop handler.
    ''' </summary>
    Dim chikanKekka As String = ""
    Dim defaultMoji As String = vbCrLf & "【複数ファイルを一括置換】" & vbCrLf & vbCrLf & "このスペースにドラッグアンドドロップしたファイルは、" & vbCrLf & "一括で書き換え＆上書き保存されます。" & vbCrLf & "(事前の確認等はありません。即スタートします。)" & vbCrLf & vbCrLf & "※必要に応じてバックアップをとっておくこと！※"   'デフォルト表示テキスト
    Dim iniFilePath As String = My.Application.Info.DirectoryPath + "\data\config1.ini"

    Public Declare Function GetPrivateProfileString Lib "KERNEL32.DLL" Alias "GetPrivateProfileStringA" ( _
        ByVal lpAppName As String, _
        ByVal lpKeyName As String, _
        ByVal lpDefault As String, _
        ByVal lpReturnedString As String, _
        ByVal nSize As Integer, _
        ByVal lpFileName As String) As Integer

    ''' <summary>
    ''' Reads one INI value through a 255-character buffer. The API writes a null-terminated string
    ''' into it, and everything from the first Chr(0) on is cut off.
    ''' </summary>
    Public Function GetIni(ByVal ApName As String, ByVal KeyName As String, ByVal Defaults As String, ByVal Filename As String) As String
        Dim sTmp As String
        sTmp = Space(255)
        GetPrivateProfileString(ApName, KeyName, Defaults, sTmp, Len(sTmp), Filename)
        GetIni = Strings.Left(sTmp, InStr(sTmp, Chr(0)) - 1)
    End Function

    Public Sub PutIni(ByVal ApName As String, ByVal KeyName As String, ByVal Param As String, ByVal Filename As String)
        WritePrivateProfileString(ApName, KeyName, Param, Filename)
    End Sub

    Public Declare Function WritePrivateProfileString Lib "KERNEL32.DLL" Alias "WritePrivateProfileStringA" ( _
    ByVal lpAppName As String, _
    ByVal lpKeyName As String, _
    ByVal lpString As String, _
    ByVal lpFileName As String) As Integer

    Public Sub New()

        ' この呼び出しは Windows フォーム デザイナで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。

        If System.IO.File.Exists(iniFilePath) = False Then
            MessageBox.Show("INIファイルが既定の場所にありません！" & vbCrLf & "(既定の場所→" & iniFilePath & ")", "起動エラー！", MessageBoxButtons.OK, MessageBoxIcon.Information)
            ' A form closed in its constructor is disposed before it is shown, so it closes once loaded.
            AddHandler Load, Sub() Me.Close()
        End If

        ' An empty default for the four coordinates marks them as never stored, which
        ' configkakikomi and the position check below both test for.
        configdata.Add(GetIni("FORM7", "formXs", "", iniFilePath))
        configdata.Add(GetIni("FORM7", "formYs", "", iniFilePath))
        configdata.Add(GetIni("FORM7", "formXc", "", iniFilePath))
        configdata.Add(GetIni("FORM7", "formYc", "", iniFilePath))
        configdata.Add(GetIni("FORM7", "maximization", "0", iniFilePath))

        ' The INI value is a string such as "1", and VB converts it for the comparison with the
        ' integer.
        If configdata(4) = 1 Then
            Me.WindowState = FormWindowState.Maximized
        End If

        ' All four input boxes use the font name held in Form1.configdata(14) at size 9.
        txtChikango.Font = New System.Drawing.Font(Form1.configdata(14).ToString, 9)
        txtShibori1.Font = New System.Drawing.Font(Form1.configdata(14).ToString, 9)
        txtShibori2.Font = New System.Drawing.Font(Form1.configdata(14).ToString, 9)
        txtTaisho.Font = New System.Drawing.Font(Form1.configdata(14).ToString, 9)

        ' The saved position is applied only when both coordinates exist and Form1.IsPointOnScreen
        ' accepts the point. Otherwise the designer's start position stays in effect.
        If Not configdata(2) = "" And Not configdata(3) = "" Then
            If Form1.IsPointOnScreen(configdata(2), configdata(3)) = True Then
                Me.StartPosition = FormStartPosition.Manual
                Me.Location = New Point(configdata(2), configdata(3))
            End If
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the text line by line from okikae, changing only lines that pass both filters and
    ''' contain the search text. The result is routed by chikanMode. For example, with search "a",
    ''' replacement "b" and filter "x", the lines "xa" and "ya" become "xb" and "ya", and one line
    ''' is counted.
    ''' </summary>
    Public Sub chikan(ByVal chikanMode As Integer)
        '置換実行
        kekkabun = ""
        Dim kaisu As Integer = 0
        Try
            For i = 0 To nangyou - 1
                shorimoji = okikae(i)
                ' An empty filter box matches every line, because any string contains the empty
                ' string.
                If shorimoji.Contains(txtShibori1.Text) And shorimoji.Contains(txtShibori2.Text) Then
                    ' When checked, the search is case-sensitive and String.Replace is used. When
                    ' unchecked, the ordinal ignore-case overload is used, and its count of -1
                    ' replaces every occurrence.
                    If CheckBox1.Checked = True Then
                        If shorimoji.IndexOf(txtTaisho.Text) <> -1 Then  '置換対象が含まれる場合
                            shorimoji = shorimoji.Replace(txtTaisho.Text, txtChikango.Text)
                            ' kaisu counts changed lines, not occurrences, so a line with three
                            ' matches adds 1.
                            kaisu += 1
                        End If
                    Else
                        If shorimoji.IndexOf(txtTaisho.Text, System.StringComparison.OrdinalIgnoreCase) <> -1 Then  '置換対象が含まれる場合
                            shorimoji = StringReplace(shorimoji, txtTaisho.Text, txtChikango.Text, -1, True)
                            kaisu += 1
                        End If
                    End If
                End If
                ' Every line, the last one included, is followed by CRLF, so the result uses CRLF
                ' endings throughout.
                kekkabun = kekkabun & shorimoji & vbCrLf
            Next
        Catch ex As Exception
            '処理なし
        End Try

        '置換結果を指定場所に渡す
        If chikanMode = 0 Then
            ' This repeats the selection test in ChikanSuruchika. With a selection, only the
            ' selected lines were processed, so the result goes to Form2.phraseInsert instead of
            ' overwriting the whole text.
            If Form1.TextBox1.SelectedText.Length >= 1 Then
                Form2.phrasei = kekkabun
                Form2.phraseInsert()
            Else
                Form1.TextBox1.Text = kekkabun
            End If
            ' Puts the caret at the end of the editor text and scrolls it into view before the
            ' count is reported.
            Form1.TextBox1.Select(Form1.TextBox1.Text.Length, 0)
            Form1.TextBox1.ScrollToCaret()
            MessageBox.Show(kaisu.ToString & "行置換しました。", "置換結果")
            Me.Close()
        Else 'chikanMode = 1にて実行されたときの処理
            ' The drop handler reads the replaced text from TextBox1 to save it, and appends
            ' chikanKekka to its summary.
            TextBox1.Text = kekkabun
            If kaisu = 0 Then
                chikanKekka = ("◇変更対象なし！")
            Else
                chikanKekka = ControlChars.Tab & "◆" & kaisu.ToString & "行置換しました。"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Copies input into a StringBuilder, appending newValue at each match found by compInfo with
    ''' compOptions. Each next search starts just past the match. For example, input "aXbx" with
    ''' oldValue "x" and ignore-case gives "a"+new, then "b"+new, and stops at copyStart 4.
    ''' </summary>
    Public Shared Function StringReplace(ByVal input As String, _
            ByVal oldValue As String, ByVal newValue As String, _
            ByVal count As Integer, ByVal compInfo As CompareInfo, _
            ByVal compOptions As CompareOptions) _
            As String
        'パラメータが間違っている時は、入力をそのまま返す
        If input Is Nothing OrElse input.Length = 0 _
            OrElse oldValue Is Nothing OrElse oldValue.Length = 0 _
            OrElse count = 0 Then
            ' A count of 0 returns the input unchanged. A negative count means no limit, because
            ' replaceCount starts at 1 and only rises, so it never equals a negative count.
            Return input
        End If
        'CompareInfo が指定されていない時は、文化に依存しない設定とする
        If compInfo Is Nothing Then
            compInfo = CultureInfo.InvariantCulture.CompareInfo
            compOptions = CompareOptions.Ordinal
        End If

        Dim inputLen As Integer = input.Length
        Dim oldValueLen As Integer = oldValue.Length

        '結果を入れる入れ物
        Dim strBuilder As New StringBuilder(inputLen)
        '入力をコピーしながら置換する場所まで移動を繰り返す
        Dim copyStart As Integer = 0 '開始位置
        Dim foundPos As Integer = -1 '見つかった位置
        Dim replaceCount As Integer = 0 '置換した数
        Do
            '検索─────────────
            foundPos = compInfo.IndexOf(input, oldValue, _
            copyStart, compOptions)
            ' With no further match, the rest of the input from copyStart is copied unchanged.
            If foundPos < 0 Then
                '見つからない時は残りをコピーして終了
                strBuilder.Append(input.Substring(copyStart))
                Exit Do
            End If

            '置換───────────
            'まず今見つかったところに届くまでコピーして
            strBuilder.Append(input.Substring( _
                copyStart, foundPos - copyStart))
            '新しい値を足して
            strBuilder.Append(newValue)

            '次のコピー開始場所を移動して
            copyStart = foundPos + oldValueLen '次のコピー開始に
            '置換数を増やす
            replaceCount += 1
            ' Once the limit is reached, the tail is copied without further searching. The loop
            ' also ends when a match finishes exactly at the end of the input, leaving nothing to
            ' copy.
            If replaceCount = count Then
                '回数に達すれば、残りをコピーして終了
                strBuilder.Append(input.Substring(copyStart))
                Exit Do
            End If
        Loop While copyStart < inputLen

        '結果を文字列にして返す
        Return strBuilder.ToString()
    End Function

    ''' <summary>
    ''' Chooses ordinal ignore-case or ordinal case-sensitive comparison with the invariant culture,
    ''' then calls the full overload.
    ''' </summary>
    Public Shared Function StringReplace(ByVal input As String, _
            ByVal oldValue As String, ByVal newValue As String, _
            ByVal count As Integer, ByVal ignoreCase As Boolean) _
            As String
        'ignoreCase が True なら序数による大文字小文字を無視する比較
        ' False なら序数による大文字小文字を区別する比較
        If ignoreCase Then
            Return StringReplace(input, oldValue, newValue, _
                count, CultureInfo.InvariantCulture.CompareInfo, _
                CompareOptions.OrdinalIgnoreCase)
        Else
            Return StringReplace(input, oldValue, newValue, _
                count, CultureInfo.InvariantCulture.CompareInfo, _
                CompareOptions.Ordinal)
        End If
    End Function

    ''' <summary>
    ''' Case-sensitive ordinal replacement limited to count occurrences.
    ''' </summary>
    Public Shared Function StringReplace(ByVal input As String, _
        ByVal oldValue As String, ByVal newValue As String, _
        ByVal count As Integer) As String
        '序数による比較で置換
        Return StringReplace(input, oldValue, newValue, count, _
            CultureInfo.InvariantCulture.CompareInfo, CompareOptions.Ordinal)
    End Function

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        'メイン置換実行
        ChikanSuruchika(0)
    End Sub

    ''' <summary>
    ''' Loads the source text into okikae and then calls chikan with the same mode. An empty search
    ''' box stops the run before anything changes.
    ''' </summary>
    Sub ChikanSuruchika(ByVal chikanMode As Integer)

        ' okikae and nangyou are form fields that persist between runs, for example one run per
        ' dropped file. Without this reset, lines from the previous text would be processed again.
        okikae.Clear()
        nangyou = 0

        If txtTaisho.Text = "" Then
            MessageBox.Show("置換対象が入力されていません。", "確認")
            Exit Sub
        End If

        Dim kensa As String
        ' Mode 0 takes Form1's selection if there is one, otherwise its whole text. Mode 1 takes
        ' this form's TextBox1.
        If chikanMode = 0 Then
            If Form1.TextBox1.SelectedText.Length >= 1 Then
                kensa = Form1.TextBox1.SelectedText
            Else
                kensa = Form1.TextBox1.Text
            End If
        Else
            kensa = TextBox1.Text
        End If

        ' ReadLine splits on CR, LF or CRLF and keeps empty lines. Empty text gives zero lines and
        ' an empty result.
        Dim reader As New StringReader(kensa)     '空行も含めてオープン。
        Do While reader.Peek() > -1
            okikae.Add(reader.ReadLine())
            nangyou += 1
        Loop

        reader.Close()

        chikan(chikanMode)  '置換処理コール
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Saves the window settings however the form is closed, including the Me.Close at the end of a
    ''' mode-0 run.
    ''' </summary>
    Private Sub Form7_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        configkakikomi()
    End Sub

    Sub configkakikomi()
        ' With nothing stored yet, the bounds from before maximizing or minimizing stand for it.
        If configdata(0) = "" Then configdata(0) = RestoreBounds.Width.ToString
        If configdata(1) = "" Then configdata(1) = RestoreBounds.Height.ToString
        If configdata(2) = "" Then configdata(2) = RestoreBounds.Left.ToString
        If configdata(3) = "" Then configdata(3) = RestoreBounds.Top.ToString
        Dim formXc, formYc As Integer
        ' A negative Left, as a minimized window reports, is not stored. The previously stored
        ' position is kept instead.
        If Me.Left < 0 Then
            formXc = configdata(2)
            formYc = configdata(3)
        Else
            formXc = Me.Left
            formYc = Me.Top
        End If

        Dim formXs, formYs As Integer
        ' Maximized and minimized windows keep the stored size. The flag becomes 1 when maximized
        ' and 0 when in the normal state, and is left as it was when minimized.
        If WindowState = FormWindowState.Maximized Then
            formXs = configdata(0)
            formYs = configdata(1)
            configdata(4) = 1
        Else
            If WindowState = FormWindowState.Minimized Then
                formXs = configdata(0)
                formYs = configdata(1)
            Else
                formXs = Me.Width
                formYs = Me.Height
                configdata(4) = 0
            End If
        End If

        PutIni("FORM7", "formXs", formXs.ToString, iniFilePath)
        PutIni("FORM7", "formYs", formYs.ToString, iniFilePath)
        PutIni("FORM7", "formXc", formXc.ToString, iniFilePath)
        PutIni("FORM7", "formYc", formYc.ToString, iniFilePath)
        PutIni("FORM7", "maximization", configdata(4), iniFilePath)

    End Sub


    '以下ファイル複数一括置換関連.....................

    Private Sub TextBox1_DragEnter(sender As Object, e As DragEventArgs) Handles TextBox1.DragEnter

        'Files(ファイル)なら受け入れる
        If e.Data.GetDataPresent(DataFormats.FileDrop) = True Then
            ' Only file drops are accepted, so other dragged data gets no drop effect.
            e.Effect = DragDropEffects.Copy
        End If

    End Sub

    Private Sub TextBox1_DragDrop(sender As Object, e As DragEventArgs) Handles TextBox1.DragDrop

        Dim textfile As String  '1ファイルのパス
        Dim sr As System.IO.StreamReader  'エンコードを指定して1ファイルの中身を読み込ませるためのストリーム
        Dim sw As System.IO.StreamWriter  'エンコードを指定して1ファイルの中身を保存するためのストリーム

        ' The FileDrop data is an array of paths, and its length gives the file count.
        Dim FilesCount As Integer = e.Data.GetData(DataFormats.FileDrop).length   'ファイル数を数える
        Dim chikanKekkab As String = "" '置換結果（複数）

        If txtTaisho.Text = "" Then
            MessageBox.Show("置換対象が入力されていません。", "確認")
            Exit Sub
        End If

        ' The centered alignment of the instruction text is dropped so that file contents and
        ' results read normally.
        TextBox1.TextAlign = HorizontalAlignment.Left    'とりあえず左寄せに変更
        For i = 0 To FilesCount - 1
            'ドロップされたファイル名を取得する
            textfile = e.Data.GetData(DataFormats.FileDrop)(i)
            '文字列を取得する
            sr = New StreamReader(textfile, System.Text.Encoding.GetEncoding(If(Form1.ToolStripLabel1.Text = "Shift_JIS", "Shift-JIS", "UTF-8")))
            TextBox1.Text = sr.ReadToEnd()
            sr.Close()
            '置換処理実行
            ChikanSuruchika(1)
            '置換処理済み文字列を保存
            If Form1.ToolStripLabel1.Text = "Shift_JIS" Then
                ' False overwrites the file instead of appending. The UTF-8 encoding returned by
                ' GetEncoding also writes a byte order mark.
                sw = New StreamWriter(e.Data.GetData(DataFormats.FileDrop)(i), False, System.Text.Encoding.GetEncoding("shift_jis"))
                sw.Write(TextBox1.Text)
                sw.Close()
            Else
                sw = New StreamWriter(e.Data.GetData(DataFormats.FileDrop)(i), False, System.Text.Encoding.GetEncoding("UTF-8"))
                sw.Write(TextBox1.Text)
                sw.Close()
            End If
            ' Each entry is CRLF, the file path and chikanKekka, which is either a tab and the
            ' line count or the no-change notice.
            chikanKekkab = chikanKekkab & vbCrLf & textfile & chikanKekka
        Next

        ' Removes the CRLF placed before the first entry.
        chikanKekkab = chikanKekkab.Remove(0, 2)
        TextBox1.Text = "【置換結果】" & vbCrLf & chikanKekkab

    End Sub

    ''' <summary>
    ''' Clears all inputs and restores the centered instruction text in the drop area.
    ''' </summary>
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        txtChikango.Text = ""
        txtShibori1.Text = ""
        txtShibori2.Text = ""
        txtTaisho.Text = ""

        TextBox1.Text = defaultMoji
        TextBox1.TextAlign = HorizontalAlignment.Center
    End Sub

    Private Sub txtTaisho_Enter(sender As Object, e As EventArgs) Handles txtTaisho.Enter
        ' Tints the focused input box. The matching Leave handler restores the window color.
        txtTaisho.BackColor = Color.FromArgb(223, 239, 255)
    End Sub

    Private Sub txtTaisho_Leave(sender As Object, e As EventArgs) Handles txtTaisho.Leave
        txtTaisho.BackColor = SystemColors.Window
    End Sub

    Private Sub txtChikango_Enter(sender As Object, e As EventArgs) Handles txtChikango.Enter
        txtChikango.BackColor = Color.FromArgb(223, 239, 255)
    End Sub

    Private Sub txtChikango_Leave(sender As Object, e As EventArgs) Handles txtChikango.Leave
        txtChikango.BackColor = SystemColors.Window
    End Sub

    Private Sub txtShibori1_Enter(sender As Object, e As EventArgs) Handles txtShibori1.Enter
        txtShibori1.BackColor = Color.FromArgb(223, 239, 255)
    End Sub

    Private Sub txtShibori1_Leave(sender As Object, e As EventArgs) Handles txtShibori1.Leave
        txtShibori1.BackColor = SystemColors.Window
    End Sub

    Private Sub txtShibori2_Enter(sender As Object, e As EventArgs) Handles txtShibori2.Enter
        txtShibori2.BackColor = Color.FromArgb(223, 239, 255)
    End Sub

    Private Sub txtShibori2_Leave(sender As Object, e As EventArgs) Handles txtShibori2.Leave
        txtShibori2.BackColor = SystemColors.Window
    End Sub

    Private Sub txtTaisho_KeyDown(sender As Object, e As KeyEventArgs) Handles txtTaisho.KeyDown
        ' Pressing Enter moves focus along the chain txtTaisho, txtChikango, txtShibori1,
        ' txtShibori2, CheckBox1, Button1.
        If e.KeyCode = Keys.Enter Then
            txtChikango.Focus()
        End If
    End Sub

    Private Sub txtChikango_KeyDown(sender As Object, e As KeyEventArgs) Handles txtChikango.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtShibori1.Focus()
        End If
    End Sub

    Private Sub txtShibori1_KeyDown(sender As Object, e As KeyEventArgs) Handles txtShibori1.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtShibori2.Focus()
        End If
    End Sub

    Private Sub txtShibori2_KeyDown(sender As Object, e As KeyEventArgs) Handles txtShibori2.KeyDown
        If e.KeyCode = Keys.Enter Then
            CheckBox1.Focus()
        End If
    End Sub

    Private Sub CheckBox1_KeyDown(sender As Object, e As KeyEventArgs) Handles CheckBox1.KeyDown
        If e.KeyCode = Keys.Enter Then
            Button1.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Pressing Enter on Button1 starts a mode-0 replacement directly, as a click does.
    ''' </summary>
    Private Sub Button1_KeyDown(sender As Object, e As KeyEventArgs) Handles Button1.KeyDown
        If e.KeyCode = Keys.Enter Then
            ChikanSuruchika(0)
        End If
    End Sub

    ''' <summary>
    ''' Appends a tab character to the search text and returns focus to that box so typing can
    ''' continue.
    ''' </summary>
    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click

        txtTaisho.Text = txtTaisho.Text & ControlChars.Tab
        txtTaisho.Focus()

    End Sub

    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click

        txtChikango.Text = txtChikango.Text & ControlChars.Tab
        txtChikango.Focus()

    End Sub
End Class
