' Keeps a fixed-length list of recently opened files, opens files from that list, fills the phrase
' and template grids on the two sub-forms from text files, and writes settings and history to disk
' when the form closes. fileOpenHistory is shared between the history, the grid double-click and
' the history file that configkakikomi writes. configdata holds the settings that the backup
' switch, window geometry and ini output read. labelrenewal must be set to 1 or 2 before each
' labelname call to choose which grid is rebuilt. closecheck, henkoCheck and hozonText hold
' baseline texts used to judge whether the editor content has changed.
Imports System.IO

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    'テンプレをテキストボックスへ挿入時に改行を１個取る機能で必要
    '「変更を破棄する？」ダイアログで必要
    'データによって見栄えや動作を変化させるフラグ
    'データ属性がHTMLの場合は1、プレーンテキストは2、RTFは3、それ以外はゼロ

#Region "履歴"

    ''' <summary>
    ''' Moves filename to the front of the history while keeping the list length. Example: with
    ''' [a,b,c], opening b gives [b,a,c], and opening d gives [d,a,b] so c drops off. The rewrite
    ''' loop only runs up to the original count, so an empty history stays empty.
    ''' </summary>
    Public Sub rirekiKoushin(filename As String)

        ' Working copy: the new name first, then every old entry except a duplicate of it, so it
        ' holds Count or Count+1 items.
        Dim filenames As ArrayList = New ArrayList()
        '第一引数を挿入
        filenames.Add(filename)
        ' The loop bound is fixed at the original count, so the extra trailing item from a
        ' brand-new name is never copied back.
        For i = 0 To fileOpenHistory.Count - 1
            If Not filename = fileOpenHistory(i) Then
                filenames.Add(fileOpenHistory(i))
            End If
        Next
        '念のためループ。
        For i = 0 To fileOpenHistory.Count - 1
            Try
                'コピーしたものをリストの1番下に入れる
                fileOpenHistory(i) = filenames(i)
            Catch ex As Exception
                fileOpenHistory.Add(filenames(i))
            End Try
        Next
        ' Called after the reorder so it works from the new order.
        rirekiTsukuru()
    End Sub

    ''' <summary>
    ''' The menu item's Text is used directly as the path, so history menu items must show the full
    ''' file path.
    ''' </summary>
    Private Sub RirekiKaraHistory(sender As Object, e As EventArgs)
        '履歴からファイルを開く
        Dim filename = TryCast(sender, ToolStripMenuItem).Text
        OpenFileToHistory(filename)
    End Sub

    ''' <summary>
    ''' Loads a file as Shift-JIS into the editor, replacing its content. The old content may first
    ''' be backed up. The loaded text then becomes the baseline for change checks, and the path is
    ''' moved to the top of the history. Any failure, including a missing backup file, ends in the
    ''' same "could not open" message, and the history is then not updated.
    ''' </summary>
    Public Sub OpenFileToHistory(FileName As String)
        Dim sr As StreamReader = Nothing
        Try
            ' The reader is opened before any backup work, so a file that cannot be opened leaves
            ' backup2 untouched.
            sr = New StreamReader(FileName, System.Text.Encoding.GetEncoding("Shift-JIS"))
            ' With the backup setting on, the current text is saved before it is overwritten. It
            ' goes in as a timestamped block ahead of all earlier backup text, so the newest entry
            ' is always first.
            If configdata(30) = 1 Then
                Dim sr4 As StreamReader = New StreamReader(My.Application.Info.DirectoryPath + "\data\backup2.txt", System.Text.Encoding.GetEncoding("shift_jis"))
                Dim backup As String = sr4.ReadToEnd()
                sr4.Close()
                ' An empty editor adds no backup entry.
                If Not TextBox1.Text = "" Then

                    txtNiHozon(My.Application.Info.DirectoryPath + "\data\backup2", "(" & DateTime.Now.ToString & ")" + vbCrLf + TextBox1.Text + vbCrLf + vbCrLf + backup)
                End If
            End If
            TextBox1.Text = sr.ReadToEnd()

            ' All three baselines get the same freshly loaded text, so right after opening no
            ' change is detected.
            hozonText = TextBox1.Text
            ichibansaisho = TextBox1.Text
            '「変更を破棄する？」ダイアログで必要
            henkoCheck = TextBox1.Text
            sr.Close()
            '履歴を更新
            rirekiKoushin(FileName)
            '常に操作している最中のファイル確認
            openedfilepath = FileName
            Text = FileName
            ' Undo and redo are reset after the new text is in place, so undo cannot return to the
            ' previous file.
            ReUndoReset()
            ichibansaisho = TextBox1.Text
        Catch ex As Exception
            ' Closes the reader when the failure happened after it was opened, for example while
            ' reading the backup.
            If sr IsNot Nothing Then sr.Close()
            MessageBox.Show("ファイルを開けませんでした。" + vbCrLf + vbCrLf + "以下の原因が考えられます。" + vbCrLf + "・ファイル名を変更した" + vbCrLf + "・ファイルを別のところに移動した" + vbCrLf + vbCrLf + FileName, FileName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' The row index is used directly as an index into fileOpenHistory, which assumes the grid rows
    ''' follow the list order.
    ''' </summary>
    Private Sub DataGridView1_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick


        '１列目を二回クリック
        If DataGridView1.CurrentCell.ColumnIndex = 0 Then
            'データグリッドビュー1のセルに表示されているファイル名でファイルを開く
            OpenFileToHistory(fileOpenHistory(DataGridView1.CurrentCell.RowIndex))

        End If

    End Sub

#End Region

    ''' <summary>
    ''' Shows the chosen path in a message box and does nothing else. It has no Handles clause here.
    ''' </summary>
    Private Sub Button3_Click(sender As Object, e As EventArgs)

        With OpenFileDialog1
            'ファイルを開くダイアログを表示する
            If .ShowDialog = DialogResult.OK Then
                'OKボタンがクリックされたとき、選択されたファイル名を表示する
                MessageBox.Show(.FileName)
            End If
        End With

    End Sub

    ''' <summary>
    ''' Rebuilds sub-form grids from text files. labelrenewal 1 fills both phrase grids on Form2,
    ''' from phrase1.txt and phrase2.txt. labelrenewal 2 fills the template name grid on Form3, from
    ''' tp1.txt to tpN.txt. Any other value changes nothing. The relative "text\" paths are resolved
    ''' against the current working directory.
    ''' </summary>
    Public Sub labelname()

        Dim phraseGroupTitle As Integer = 0
        'フレーズ処理
        Dim phrasemax As Integer
        Dim phraseCounter As Integer

        If labelrenewal = 1 Then
            Dim phraseMeigen As String = ""
            Dim phraseMigi As String
            'Pharseリストの語句を追加
            Dim phraseMojiGamen As New ArrayList
            Dim phraseGamen As New ArrayList

            ' Both branches open the same file with the same encoding, so the label's value does
            ' not change what is read.
            If ToolStripLabel1.Text = "Shift_JIS" Then
                'ファイル番号付きフレーズ1シフトジス
                Using file As StreamReader = New StreamReader("text\phrase1.txt", System.Text.Encoding.GetEncoding("Shift_JIS"))
                    phraseMeigen = file.ReadLine()
                    'ファイルの1行目から最終行まで、順次リストに入れる
                    Do While phraseMeigen IsNot Nothing
                        phraseMojiGamen.Add(phraseMeigen)
                        phraseMeigen = file.ReadLine()
                    Loop
                    'ファイルを閉じる
                End Using
            Else
                Using file As StreamReader = New StreamReader("text\phrase1.txt", System.Text.Encoding.GetEncoding("Shift_JIS"))
                    phraseMeigen = file.ReadLine()
                    'ファイルの1行目から最終行まで、順次リストに入れる
                    Do While phraseMeigen IsNot Nothing
                        phraseMojiGamen.Add(phraseMeigen)
                        phraseMeigen = file.ReadLine()
                    Loop
                    'ファイルを閉じる
                End Using
            End If
            '語数分処理
            phrasemax = 0
            ' phrasemax ends equal to the number of lines read; each line is also echoed to the
            ' console.
            For i = 0 To phraseMojiGamen.Count - 1
                Console.WriteLine(phraseMojiGamen(i))
                phrasemax += 1
            Next

            phraseCounter = 0

            'フォーム2フレーズのdatagridview1の行クリア
            Form2.DataGridView1.Rows.Clear()

            '語数分処理
            For i = 0 To phrasemax - 1
                '【フィルター】付き判定

                If phraseMojiGamen(i).Contains("◆") Then
                    '今は「◆」を用いて付けてある
                    'セパレータの位置を決める
                    phraseCounter = phraseMojiGamen(i).indexof("◆")
                    '左半分
                    phraseMeigen = phraseMojiGamen(i).substring(0, phraseCounter)
                    '右半分
                    phraseMigi = phraseMojiGamen(i).substring((phraseCounter + 1))
                    ' A "◆" splits a line into two columns at its first occurrence. Example:
                    ' "abc◆def" gives "abc" and "def", and any later "◆" stays in the right
                    ' column.
                    Form2.DataGridView1.Rows.Add(phraseMeigen, phraseMigi)
                Else
                    '行生成
                    Form2.DataGridView1.Rows.Add(phraseMojiGamen(i))
                End If
                '行グループ化
                Try
                    ' A row whose first character is "【" and which contains "】" becomes a group
                    ' heading, shown green on black. Its text is cut to what lies between the
                    ' first character and the last "】". Example: "【挨拶】" has "】" at 3, so
                    ' Substring(1, 2) gives "挨拶". An empty line makes Remove(1) throw; the Catch
                    ' then skips styling and the row stays plain.
                    If Form2.DataGridView1(0, i).Value.Remove(1).Contains("【") AndAlso Form2.DataGridView1(0, i).Value.Contains("】") Then
                        Form2.DataGridView1.Rows(i).DefaultCellStyle.BackColor = Color.Black
                        Form2.DataGridView1.Rows(i).DefaultCellStyle.ForeColor = Color.FromArgb(0, 255, 0)
                        '】の箇所を取得
                        phraseGroupTitle = (Form2.DataGridView1(0, i).Value.ToString()).LastIndexOf("】")
                        '部分取得複写
                        Form2.DataGridView1(0, i).Value = (Form2.DataGridView1(0, i).Value.ToString()).Substring(1, phraseGroupTitle - 1)
                    End If
                Catch ex As Exception
                    'フレーズ保管にここが0の語句を入れるとぶっ壊れる
                End Try
            Next

            ' The second phrase file is processed exactly like the first, but into DataGridView2.
            If ToolStripLabel1.Text = "Shift_JIS" Then
                'ファイル番号付きフレーズ2シフトジス
                Using file As StreamReader = New StreamReader("text\phrase2.txt", System.Text.Encoding.GetEncoding("Shift_JIS"))
                    phraseMeigen = file.ReadLine()
                    'ファイルの1行目から最終行まで、順次リストに入れる
                    Do While phraseMeigen IsNot Nothing
                        phraseGamen.Add(phraseMeigen)
                        phraseMeigen = file.ReadLine()
                    Loop
                    'ファイルを閉じる
                End Using
            Else
                Using file As StreamReader = New StreamReader("text\phrase2.txt", System.Text.Encoding.GetEncoding("Shift_JIS"))
                    phraseMeigen = file.ReadLine()
                    'ファイルの1行目から最終行まで、順次リストに入れる
                    Do While phraseMeigen IsNot Nothing
                        phraseGamen.Add(phraseMeigen)
                        phraseMeigen = file.ReadLine()
                    Loop
                    'ファイルを閉じる
                End Using
            End If
            '語数分処理
            phrasemax = 0
            For i = 0 To phraseGamen.Count - 1
                Console.WriteLine(phraseGamen(i))
                phrasemax += 1
            Next

            phraseCounter = 0

            ' The rows are cleared first so that row index i matches line i in the grouping step
            ' below.
            Form2.DataGridView2.Rows.Clear()


            '語数分処理
            For i = 0 To phrasemax - 1
                '【フィルター】付き判定
                If phraseGamen(i).Contains("◆") Then
                    '今は「◆」を用いて付けてある
                    'セパレータの位置を決める
                    phraseCounter = phraseGamen(i).indexof("◆")
                    '左半分
                    phraseMeigen = phraseGamen(i).substring(0, phraseCounter)
                    '右半分
                    phraseMigi = phraseGamen(i).substring((phraseCounter + 1))
                    Form2.DataGridView2.Rows.Add(phraseMeigen, phraseMigi)
                Else
                    '行生成
                    Form2.DataGridView2.Rows.Add(phraseGamen(i))
                End If
                '行グループ化
                Try
                    ' Same heading rule as for the first grid: a leading "【" plus a "】" anywhere,
                    ' with text cut after the first character up to the last "】".
                    If Form2.DataGridView2(0, i).Value.Remove(1).Contains("【") AndAlso Form2.DataGridView2(0, i).Value.Contains("】") Then
                        Form2.DataGridView2.Rows(i).DefaultCellStyle.BackColor = Color.Black
                        Form2.DataGridView2.Rows(i).DefaultCellStyle.ForeColor = Color.FromArgb(0, 255, 0)
                        '】の箇所を取得
                        phraseGroupTitle = (Form2.DataGridView2(0, i).Value.ToString()).LastIndexOf("】")
                        '部分取得複写
                        Form2.DataGridView2(0, i).Value = (Form2.DataGridView2(0, i).Value.ToString()).Substring(1, phraseGroupTitle - 1)
                    End If
                Catch ex As Exception
                    'フレーズ保管にここが0の語句を入れるとぶっ壊れる
                End Try
            Next

            'データグリッドビューの幅を可変に
            Form2.DataGridView1.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells
            ' Column widths follow the longest cell once both grids are filled.
            Form2.DataGridView2.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells
        End If


        ' Template mode: the template count comes from tenpuresuu.Text. A non-numeric value makes
        ' Integer.Parse throw here, outside any Try.
        If labelrenewal = 2 Then
            'テンプ処理
            Dim tempname As New ArrayList
            Dim temphenkou As New ArrayList
            '文字整え語数
            Dim ruriyoroMAX As Integer = Integer.Parse(tenpuresuu.Text)
            For i = 1 To Integer.Parse(tenpuresuu.Text)
                ' fileurl is a shared field and keeps the last template path after the loop.
                fileurl = "text\tp" & i.ToString & ".txt"
                Dim ruriyoro As String = ""
                ' A missing or unreadable template leaves ruriyoro empty, and it is then treated
                ' as a blank template.
                Try
                    '読み込む
                    Using file As StreamReader = New StreamReader(fileurl, System.Text.Encoding.GetEncoding("Shift_JIS"))
                        ruriyoro = file.ReadToEnd
                    End Using
                Catch ex As Exception
                End Try

                If Not ruriyoro = "" Then
                    ' Only the first line of a template is used for its name.
                    If ruriyoro.Contains((Environment.NewLine)) Then
                        ruriyoro = ruriyoro.Substring(0, ruriyoro.IndexOf((Environment.NewLine))).Replace((Environment.NewLine), "")
                    End If
                End If

                '【を除く（ルリヨロルール）
                Try
                    ' Name rule: a first line such as "【お礼】本文" gives "お礼" (last "】" at 3,
                    ' Substring(1, 2)). Without a leading "【" or without any "】", the name is
                    ' "テンプレ" plus the number. An empty string makes Remove(1) throw, which also
                    ' gives the default name.
                    If ruriyoro.Remove(1).Contains("【") Then
                        '】があったら
                        If ruriyoro.Contains("】") Then
                            ' 一文字目の[【]を含めた[】]が何文字目にあるか
                            Dim truriyoronameCounter As Integer = (ruriyoro).LastIndexOf("】")
                            '頭の[【]は取り去る
                            tempname.Add(ruriyoro.Substring(1, truriyoronameCounter - 1))
                        Else
                            tempname.Add("テンプレ" & i.ToString)
                        End If
                    Else
                        tempname.Add("テンプレ" & i.ToString)
                    End If
                Catch ex As Exception
                    tempname.Add("テンプレ" & i.ToString)
                End Try

                '空白判定
                If ruriyoro = "" Then
                    ' "1" marks an empty template, and the row loop shades its name cell grey.
                    temphenkou.Add("1")
                Else
                    temphenkou.Add("0")
                End If
            Next

            '一旦テンプ項目を消す
            Form3.DataGridView1.Rows.Clear()

            '語数
            For i = 0 To ruriyoroMAX - 1
                ' Each row gets the name plus two fixed button captions. Index i is one less than
                ' the file number.
                Form3.DataGridView1.Rows.Add(tempname(i), "編集", "入替")
                '空白の場合色を変える
                If temphenkou(i) = "1" Then
                    Form3.DataGridView1.Item(0, i).Style.BackColor = Color.FromArgb(&HD0, &HD0, &HD0)
                End If
            Next
        End If

    End Sub

    '名称：終了する前の確認
    Private Sub Form1_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' With the backup setting on, the text is prepended to backup1 with a timestamp and the
        ' unsaved-changes prompt is skipped entirely.
        If configdata(30) = 1 Then
            Dim sr2 As StreamReader = New StreamReader(My.Application.Info.DirectoryPath + "\data\backup1.txt", System.Text.Encoding.GetEncoding("shift_jis"))
            Dim backup As String = sr2.ReadToEnd()
            sr2.Close()
            If Not TextBox1.Text = "" Then

                txtNiHozon(My.Application.Info.DirectoryPath + "\data\backup1", "(" & DateTime.Now.ToString & ")" + vbCrLf + TextBox1.Text + vbCrLf + vbCrLf + backup)
            End If

        Else
            ' closecheck equal to the text means nothing changed since the last save or copy, so
            ' the form closes without asking.
            If closecheck = TextBox1.Text Then
                configkakikomi()
            Else
                Dim result As DialogResult = MessageBox.Show("ファイルは保存されていません。" + vbCrLf + "終了する前に保存しますか？", "確認", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
                If result = DialogResult.Yes Then
                    ' "Yes" cancels the close so that the user can save first.
                    e.Cancel = True

                ElseIf result = DialogResult.No Then
                    configkakikomi()
                ElseIf result = DialogResult.Cancel Then
                    e.Cancel = True
                End If
            End If
        End If

        ' This runs in every path, including after a cancelled close, so the settings are written
        ' whenever closing is attempted.
        configkakikomi()
    End Sub
    '名称：config書き込みサブルーチン
    '機能
    'フォームの不正な値を逃す
    Public Sub configkakikomi()
        Dim X As Integer
        Dim Y As Integer
        Dim Xs As Integer
        Dim Ys As Integer

        If Not (modeFLG = 2 Or modeFLG = 3) Then

            ' A negative Left, as a minimized window can report, is not saved; the previously
            ' stored position from configdata(6) and (7) is kept instead.
            If Me.Left < 0 Then
                Try
                    X = configdata(6)
                    Y = configdata(7)
                Catch ex As Exception
                End Try
            Else
                X = Me.Left
                Y = Me.Top
            End If
            ' When maximized or minimized, the stored size from configdata(4) and (5) is kept, so
            ' the normal window size survives. Only the maximized and normal states update the
            ' maximization flag, configdata(23); minimized leaves it unchanged.
            If WindowState = FormWindowState.Maximized Then
                '最大化時のサイズ
                Try
                    Xs = configdata(4)
                    Ys = configdata(5)
                Catch ex As Exception
                End Try
                configdata(23) = 1
            ElseIf WindowState = FormWindowState.Minimized Then
                '最小化された時
                Try
                    Xs = configdata(4)
                    Ys = configdata(5)
                Catch ex As Exception
                End Try
            Else
                'フォームサイズを取得する
                Xs = Width
                Ys = Height
                configdata(23) = 0
            End If
            '分割線記憶
            If configdata(36) = 1 Then
                configdata(32) = SplitContainer1.SplitterDistance.ToString
            End If

            PutIni("MAIN", "fontSize", textsize.ToString, iniFilePath)     'フォントサイズ
            PutIni("MAIN", "textCheck", configdata(1), iniFilePath)         'テキストチェック
            PutIni("MAIN", "textWrapping", configdata(2), iniFilePath)      'テキスト折返し
            PutIni("MAIN", "charaCode", configdata(3), iniFilePath)         'キャラクタコード
            PutIni("MAIN", "formXs", Xs.ToString, iniFilePath)               'フォームサイズ
            PutIni("MAIN", "formYs", Ys.ToString, iniFilePath)               'フォームサイズ
            PutIni("MAIN", "formXc", X.ToString, iniFilePath)                'フォームの座標
            PutIni("MAIN", "formYc", Y.ToString, iniFilePath)                'フォームの座標
            PutIni("MAIN", "template", tenpuresuu.Text, iniFilePath)         'テンプレート数
            PutIni("MAIN", "shortcutPhrase", ToolStripTextBox2.Text, iniFilePath)    '速攻フレーズ
            PutIni("MAIN", "selectedTab", phraseTab.Text, iniFilePath)            'フレーズタブ文字
            PutIni("MAIN", "clipboard", cbKeiyudeInsert.Text, iniFilePath)   'クリップボード
            PutIni("MAIN", "frontDisplay", configdata(12), iniFilePath)        'サブウィンドウ前面表示
            PutIni("MAIN", "focus", configdata(13), iniFilePath)   'メイン画面にフォーカス
            PutIni("MAIN", "font", configdata(14), iniFilePath)      'フォント
            PutIni("MAIN", "screenColor", configdata(15), iniFilePath)      '背景色
            PutIni("MAIN", "timeline", ToolStripComboBox2.SelectedIndex.ToString, iniFilePath)      'タイムライン
            PutIni("MAIN", "authenticationCode", configdata(19), iniFilePath)  'ツイッター認証結果
            PutIni("MAIN", "count", configdata(20), iniFilePath)  'ツイッター取得数
            PutIni("MAIN", "twiASC", configdata(21), iniFilePath)  '並び替えASCDESC
            PutIni("MAIN", "twiNew", configdata(22), iniFilePath)  '並び替え新着
            PutIni("MAIN", "maximization", configdata(23), iniFilePath)  '最大化
            PutIni("MAIN", "InsertAndBR", configdata(24), iniFilePath)  '「文字・文を一括」と「改行」
            PutIni("MAIN", "rssDESC", configdata(25), iniFilePath)  'RSS詳細
            PutIni("MAIN", "rssURL", configdata(26), iniFilePath)  'RSSURL
            PutIni("MAIN", "first", configdata(27), iniFilePath)  '初回起動フラグ
            PutIni("MAIN", "brByte", configdata(28), iniFilePath)  '行数表示回行バイト数
            PutIni("MAIN", "mainFrontDisplay", configdata(29), iniFilePath)  'メイン前面表示
            PutIni("MAIN", "backup", configdata(30), iniFilePath)  'バックアップ
            PutIni("MAIN", "forBusiness", configdata(31), iniFilePath)  'ビジネスモード
            PutIni("MAIN", "kugiri1", configdata(32), iniFilePath)  '仕切り１
            PutIni("MAIN", "kugiri2", SplitContainer2.SplitterDistance.ToString, iniFilePath)  '仕切り２
            PutIni("MAIN", "historyBK", configdata(34), iniFilePath)  '直前の履歴
            PutIni("MAIN", "columns0", DataGridView1.Columns(0).Width.ToString, iniFilePath)  '履歴列ワイド
            PutIni("MAIN", "kugiriMode", configdata(36), iniFilePath)  '区切りモード
            PutIni("MAIN", "fileHozonPath", configdata(37), iniFilePath)  'ファイル保存パス
            PutIni("MAIN", "font", configdata(38), iniFilePath)      'フォント
            '=====================履歴に関する書き出し=====================
            Dim LogSt As String
            LogSt = ""
            '履歴の数だけ
            For i As Integer = 0 To configdata(34) - 1

                Try
                    LogSt += vbCrLf + fileOpenHistory(i).ToString
                Catch ex As Exception

                End Try
            Next
            ' Removes the leading CRLF added before the first entry. Example: [a, b] builds CRLF a
            ' CRLF b, which becomes a CRLF b. An empty result skips the removal.
            If LogSt.Length >= 2 Then
                LogSt = LogSt.Remove(0, 2)
            End If
            txtNiHozon(My.Application.Info.DirectoryPath + "\data\history", LogSt)
        End If

    End Sub

    '===========================ショートカット関数===========================

    'Phrase
    Private Sub ToolStripButton1_Click(sender As Object, e As EventArgs) Handles ToolStripButton1.Click
        'open

        Form2Hiraku()
    End Sub
    '名称：フレーズフォームをopen
    Sub Form2Hiraku()   'Phrase
        ' phrase.Text acts as an open/closed flag, "0" or "1", so the same button both opens and
        ' closes Form2.
        If phrase.Text = "0" Then
            ' When the front-display option is checked, Form2 is given this form as its owner,
            ' which keeps it above the main window.
            If サブウィンドウを全面表示ToolStripMenuItem.Checked Then
                Form2.Owner = Me
            Else
                Form2.Owner = Nothing
            End If
            'フレーズが引数をもらいラベルのチェックを行う
            labelrenewal = 1
            'データグリッドビュー表示
            labelname()
            Form2.Show()
            phrase.Text = "1"
        Else
            Form2.Close()
            phrase.Text = "0"
        End If

    End Sub

    'Temp
    Private Sub ToolStripButton2_Click(sender As Object, e As EventArgs) Handles ToolStripButton2.Click
        'open

        Form3Hiraku()
    End Sub
    ''' <summary>
    ''' Same toggle as Form2Hiraku, using template.Text as the flag and labelrenewal 2 to fill the
    ''' template grid.
    ''' </summary>
    Sub Form3Hiraku()  'Temp
        If template.Text = "0" Then
            If サブウィンドウを全面表示ToolStripMenuItem.Checked Then
                Form3.Owner = Me
            Else
                Form3.Owner = Nothing
            End If
            labelrenewal = 2
            labelname()
            Form3.Show()
            template.Text = "1"

        Else
            Form3.Close()
            template.Text = "0"
        End If
    End Sub

    Private Sub ToolStripButton3_Click(sender As Object, e As EventArgs) Handles ToolStripButton3.Click

        CopyRuZoh()

    End Sub
    ''' <summary>
    ''' Copies the editor text to the clipboard and reports the result. When the input check is on,
    ''' it warns if SHIKAKU is still in the text. Empty text is refused with a message and
    ''' closecheck is not touched.
    ''' </summary>
    Public Sub CopyRuZoh()
        If String.IsNullOrEmpty(TextBox1.Text) Then
            Label1.Text = "まだなにも入力されていません！"
            MessageBox.Show("まだ何も入力されていません！", "確認", MessageBoxButtons.OK, MessageBoxIcon.Information)

        Else


            ' When the button shows the "off" caption, the caption is switched to the "on" text
            ' while the clipboard is set and viewer.CheckNow runs, then it is restored.
            If ToolStripButton18.Text = "論文王モードをオフにします(CTRL+R)" Then
                ToolStripButton18.Text = "論文王モードをオンにします(CTRL+R)"
                Clipboard.SetText(TextBox1.Text)
                viewer.CheckNow()
                ToolStripButton18.Text = "論文王モードをオフにします(CTRL+R)"
            Else
                Clipboard.SetText(TextBox1.Text)

            End If
            '入力チェック
            If configdata(1) = 1 Then
                If TextBox1.Text.Contains(SHIKAKU) Then
                    MessageBox.Show("テキストをクリップボードにコピーしました。" + vbCrLf + "しかし「" + SHIKAKU + "」が残ったままです！" +
                                    vbCrLf + vbCrLf + "(このチェックは [機能(T)]→[入力チェックを行う] でOFFにできます)", "注意", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Else
                    MessageBox.Show("テキストをクリップボードにコピーしました。" +
                                    vbCrLf +
                                    "(テキスト内に「" & SHIKAKU & "」も残っていません)", "確認", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            Else
                MessageBox.Show("テキストをクリップボードにコピーしました。", "確認", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
            'このコピーによって内容が変更されたと判断しないため処理を行っておく
            closecheck = TextBox1.Text

        End If
    End Sub

    ''' <summary>
    ''' Refreshes both the phrase grids and the template grid. labelrenewal is left at 2 afterwards.
    ''' </summary>
    Private Sub ToolStripButton4_Click(sender As Object, e As EventArgs) Handles ToolStripButton4.Click
        labelrenewal = 1
        labelname()
        labelrenewal = 2
        labelname()
    End Sub

    Private Sub ToolStripButton5_Click(sender As Object, e As EventArgs) Handles ToolStripButton5.Click
        ' Mono's TextBox throws when a long, scrolled selection is cleared, so the selection goes first.
        TextBox1.Select(0, 0)
        TextBox1.Clear()
    End Sub

    Private Sub 開くToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 開くToolStripMenuItem.Click

        shinkibefore()
    End Sub


End Class
