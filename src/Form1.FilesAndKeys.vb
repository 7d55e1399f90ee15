' Runs the editor's file and display commands on the main form: new, open (by dialog or
' drag-and-drop), save and save-as, reload, opening the file in other programs, font size, option
' toggles and keyboard shortcuts. The routines share openedfilepath and several text snapshots.
' Each routine that loads or writes the edited file copies the current text into hozonText and
' henkoCheck, and Timer1_Tick compares henkoCheck with the box to decide whether the title shows
' the modified mark. Saving goes through uwagakihozon, which hands over to namaetsukehozon
' whenever no path is set, so callers test openedfilepath or hozonText afterwards to see whether
' the save dialog was cancelled. The open and save commands use Shift_JIS when ToolStripLabel1
' reads "Shift_JIS" and UTF-8 otherwise, but drag-and-drop and reload always read Shift-JIS.
Imports System.IO

Partial Public Class Form1
    Inherits Form

    ''  ↓　新規
    Sub shinkibefore()

        '確認
        If openedfilepath = "" Then
            ' With no path set, an empty box gets a new document at once. Otherwise the text is
            ' compared with hozonText, the snapshot from the last save or load, and the user is
            ' asked only when the two differ.
            If TextBox1.Text = "" Then
                '絶対に開いているファイルがない状態  txtもない
                '即　新規
                shinkisakusei()
                Exit Sub
            Else
                '開いているがタイトルバーにファイル名が入っていない
                If hozonText <> TextBox1.Text Then
                    '開いているがタイトルバーにファイル名が入っていない  状態が変わってる
                    Dim result1 As DialogResult = MessageBox.Show("現在の編集をファイルに保存しますか？",
                                                                 "確認",
                                                                 MessageBoxButtons.YesNoCancel,
                                                                 MessageBoxIcon.Information,
                                                                 MessageBoxDefaultButton.Button1)
                    ' Cancel falls through to Exit Sub and keeps the current text, as does a save
                    ' whose file dialog is cancelled.
                    If result1 = DialogResult.Yes Then
                        uwagakihozon()
                        ' Both save routines set hozonText to the box contents only after a file
                        ' is written, so equality here shows that the save went through before the
                        ' text is discarded.
                        If hozonText = TextBox1.Text Then shinkisakusei()
                    ElseIf result1 = DialogResult.No Then
                        shinkisakusei()
                        '保存せず新規
                    End If
                    Exit Sub
                Else
                End If
            End If
        Else
            '開いていておそらくタイトルにファイル名が入っている

            If hozonText <> TextBox1.Text Then
                ' A file is open and has unsaved edits. Yes overwrites that file and then clears
                ' the box, No clears it without saving, and Cancel leaves everything as it is.
                Dim result21 As DialogResult = MessageBox.Show("現在開いているファイルは内容が更新されています。" + vbNewLine +
                                                               "内容を保存しますか？",
                                                               "確認",
                                                               MessageBoxButtons.YesNoCancel,
                                                               MessageBoxIcon.Information,
                                                               MessageBoxDefaultButton.Button1)
                If result21 = DialogResult.Yes Then
                    ' openedfilepath is already set here, so uwagakihozon writes straight to it
                    ' without showing a dialog.
                    uwagakihozon()
                    shinkisakusei()
                ElseIf result21 = DialogResult.No Then
                    shinkisakusei()
                End If
                Exit Sub
            Else
            End If

            ' The text has not changed since the last save or load, so nothing is lost and the
            ' reset happens without a prompt.
            shinkisakusei()


        End If
    End Sub
    ''' <summary>
    ''' Resets to an empty, untitled document. Setting henkoCheck to "" matches the cleared box, so
    ''' Timer1_Tick shows no modified mark. Clearing openedfilepath makes the next save go through
    ''' the save-as dialog.
    ''' </summary>
    Sub shinkisakusei()
        Me.Text = defoname
        ' Mono's TextBox throws when a long, scrolled selection is cleared, so the selection goes first.
        TextBox1.Select(0, 0)
        TextBox1.Clear()
        TextBox1.SelectionStart = 0
        TextBox1.SelectionLength = 0
        openedfilepath = ""
        ichibansaisho = ""
        henkoCheck = ""
        ReUndoReset()
        Label1.Text = wabiTxtDefo
    End Sub


    ''  ↓　ファイルを開く
    Private Sub 開くToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles 開くToolStripMenuItem1.Click
        filehiraku()
    End Sub
    ''' <summary>
    ''' Shows the open dialog and loads the chosen file into TextBox1. The title, path,
    ''' rirekiKoushin call and undo reset all happen before the read. After the read, every snapshot
    ''' field takes the loaded text, so the file starts out unmodified.
    ''' </summary>
    Sub filehiraku()
        Dim ofd As System.Windows.Forms.OpenFileDialog = New OpenFileDialog()
        ofd.Filter = "テキストファイル(*.txt)|*.txt|HTMLファイル(*.HTML)|*.html|すべてのファイル(*.*)|*.*"
        ofd.FilterIndex = 1  '最初のやつを選択
        ofd.Title = "開くファイルを選択してください"
        ofd.RestoreDirectory = True  'ダイアログ再表示時の設定を保存
        ofd.CheckFileExists = True  'ファイル存在確認
        ofd.CheckPathExists = True  'パス存在確認

        'ダイアログを表示する
        If ofd.ShowDialog() = DialogResult.OK Then
            ' 指定されたファイル名に応じて処理を行う
            Console.WriteLine(ofd.FileName)
            Me.Text = ofd.FileName
            openedfilepath = ofd.FileName
            rirekiKoushin(openedfilepath)
            ReUndoReset()

            ichibansaisho = TextBox1.Text

            ' OpenFile opens the selected file for reading. Both the reader and this stream are
            ' closed further down.
            Dim myStream As IO.Stream = ofd.OpenFile()
            If (myStream IsNot Nothing) Then
                If ToolStripLabel1.Text = "Shift_JIS" Then
                    Dim sr1 As New System.IO.StreamReader(myStream, System.Text.Encoding.GetEncoding("shift_jis"))
                    TextBox1.Text = sr1.ReadToEnd()
                    hozonText = TextBox1.Text
                    ichibansaisho = TextBox1.Text
                    ichibansaigo = TextBox1.Text
                    ' henkoCheck now equals the box contents, so the timer's title shows the path
                    ' without the modified mark.
                    henkoCheck = TextBox1.Text
                    sr1.Close()
                Else
                    Dim sr2 As New System.IO.StreamReader(myStream, System.Text.Encoding.GetEncoding("UTF-8"))
                    TextBox1.Text = sr2.ReadToEnd()
                    hozonText = TextBox1.Text
                    ichibansaisho = TextBox1.Text
                    ichibansaigo = TextBox1.Text
                    henkoCheck = TextBox1.Text
                    sr2.Close()
                End If


                myStream.Close()
                ' The caret goes to the very start, so the view shows the top of the loaded file.
                TextBox1.SelectionStart = 0
                TextBox1.SelectionLength = 0
                closecheck = TextBox1.Text
                TextBox1.Focus()
            End If
        End If
    End Sub


    ''  ↓　ファイルを保存
    Private Sub 名前をつけて保存ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 名前をつけて保存ToolStripMenuItem.Click
        ' This menu item runs the overwrite routine, which itself falls back to the save dialog
        ' for an untitled document.
        uwagakihozon()
    End Sub

    ''' <summary>
    ''' Replaces the whole content of openedfilepath with the box text (append is False). It then
    ''' stamps the time in Label1 and refreshes the snapshots, so the title loses its modified mark.
    ''' </summary>
    Sub uwagakihozon()
        'ファイルが開かれていない場合にどうするか
        If openedfilepath = "" Then
            ' With no path there is nothing to overwrite, so the work goes to the save-as dialog.
            ' That dialog sets the path and the snapshots itself when the user confirms.
            namaetsukehozon()
            Exit Sub
        End If

        If ToolStripLabel1.Text = "Shift_JIS" Then
            Dim objStW1 As StreamWriter
            objStW1 = New StreamWriter(openedfilepath, False, System.Text.Encoding.GetEncoding("shift_jis"))
            objStW1.Write(TextBox1.Text)
            objStW1.Close()
        Else
            Dim objStW2 As StreamWriter
            objStW2 = New StreamWriter(openedfilepath, False, System.Text.Encoding.GetEncoding("UTF-8"))
            objStW2.Write(TextBox1.Text)
            objStW2.Close()
        End If


        ' hozonNichiji also feeds the saved-time part that Timer1_Tick puts in the title.
        hozonNichiji = DateTime.Now
        Label1.Text = "上書き保存(" & hozonNichiji.ToString & ")"
        hozonText = TextBox1.Text
        ichibansaigo = TextBox1.Text
        henkoCheck = TextBox1.Text
        closecheck = TextBox1.Text
    End Sub


    ''  ↓　名前をつけて保存
    Private Sub 上書き保存ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 上書き保存ToolStripMenuItem.Click
        ' This menu item always shows the save dialog, even when a file is already open.
        namaetsukehozon()
    End Sub
    ''' <summary>
    ''' Asks for a target with the save dialog, then writes the file, retitles the window and
    ''' refreshes the snapshots in the same way an overwrite does. A cancelled dialog changes
    ''' nothing, and callers detect that because openedfilepath and hozonText stay as they were.
    ''' </summary>
    Sub namaetsukehozon()
        Dim sfds As System.Windows.Forms.SaveFileDialog = New SaveFileDialog()

        sfds.FileName = "まったく新しいファイル.txt"
        ' configdata(37) holds the folder of the last save-as. If that folder no longer exists,
        ' the dialog starts in the application's own folder.
        If System.IO.Directory.Exists(configdata(37)) = True Then
            'configdata(37)は必ずしも読み込みodかにのフォルダとは限らない
            sfds.InitialDirectory = configdata(37)
        Else
            sfds.InitialDirectory = My.Application.Info.DirectoryPath
        End If
        sfds.Filter = "テキストファイル(*.txt)|*.txt|HTMLファイル(*.HTML)|*.html|すべてのファイル(*.*)|*.*"
        sfds.FilterIndex = 1  '最初のやつを選択
        sfds.Title = "保存先のファイルを選択してください"
        sfds.RestoreDirectory = True  'ダイアログ再表示時の設定を保存
        sfds.OverwritePrompt = True   '上書き確認
        sfds.CheckPathExists = True  'パス存在確認

        'ダイアログを表示する
        If sfds.ShowDialog() = DialogResult.OK Then
            ' 指定されたファイル名に応じて処理を行う
            Console.WriteLine(sfds.FileName)

            Me.Text = sfds.FileName
            ' The path is set before the write, so from now on uwagakihozon overwrites this file
            ' without asking.
            openedfilepath = sfds.FileName

            If ToolStripLabel1.Text = "Shift_JIS" Then
                Dim objStW2 As StreamWriter
                objStW2 = New StreamWriter(sfds.FileName, False, System.Text.Encoding.GetEncoding("shift_jis"))
                objStW2.Write(TextBox1.Text)
                objStW2.Close()
            Else
                Dim objStW3 As StreamWriter
                objStW3 = New StreamWriter(sfds.FileName, False, System.Text.Encoding.GetEncoding("utf-8"))
                objStW3.Write(TextBox1.Text)
                objStW3.Close()
            End If

            hozonNichiji = DateTime.Now
            Label1.Text = "上書き保存(" & hozonNichiji.ToString & ")"

            hozonText = TextBox1.Text
            ichibansaigo = TextBox1.Text
            henkoCheck = TextBox1.Text
            closecheck = TextBox1.Text
            ' Keeps the folder with its trailing separator for the next save dialog, so
            ' "C:\docs\a.txt" gives "C:\docs\". A name with no separator makes LastIndexOf return
            ' -1 and yields an empty string, so the next dialog opens in the application folder
            ' instead.
            configdata(37) = sfds.FileName.Substring(0, sfds.FileName.LastIndexOf(IO.Path.DirectorySeparatorChar) + 1)
            ' The saved path is passed to rirekiKoushin, as filehiraku and the drag-and-drop
            ' handler do with an opened path.
            rirekiKoushin(sfds.FileName)

        Else

        End If
    End Sub

    ''  ↓　文字を大きする
    Private Sub ToolStripButton6_Click(sender As Object, e As EventArgs) Handles ToolStripButton6.Click
        TextSizeUp()
    End Sub
    ''  ↓　文字を小さくする
    Private Sub ToolStripButton7_Click(sender As Object, e As EventArgs) Handles ToolStripButton7.Click
        TextSizeDown()
    End Sub
    ''' <summary>
    ''' textsize indexes texthairetsu and is held between 0 and 15. At 0, a further step down just
    ''' reapplies the smallest size. The same font goes to TextBox1, ScTextBox1 and TextBox3 so the
    ''' three boxes stay matched.
    ''' </summary>
    Private Sub TextSizeDown()
        If textsize <> 0 Then
            textsize -= 1
        End If
        ' Taking FontFamily.Name from TextBox1 keeps the current face, so only the size changes.
        TextBox1.Font = New Font(TextBox1.Font.FontFamily.Name, texthairetsu(textsize))
        ScTextBox1.Font = New Font(TextBox1.Font.FontFamily.Name, texthairetsu(textsize))
        TextBox3.Font = New Font(TextBox1.Font.FontFamily.Name, texthairetsu(textsize))
        ' Setting SelectedIndex raises SelectedIndexChanged only when the index really changes,
        ' and that handler reapplies the same fonts. At a limit the index stays the same and no
        ' event follows.
        ToolStripComboBox1.SelectedIndex = textsize
    End Sub
    ''' <summary>
    ''' Works like TextSizeDown, with 15 as the upper limit.
    ''' </summary>
    Private Sub TextSizeUp()
        If textsize <> 15 Then
            textsize += 1
        End If
        TextBox1.Font = New Font(TextBox1.Font.FontFamily.Name, texthairetsu(textsize))
        ScTextBox1.Font = New Font(TextBox1.Font.FontFamily.Name, texthairetsu(textsize))
        TextBox3.Font = New Font(TextBox1.Font.FontFamily.Name, texthairetsu(textsize))
        ToolStripComboBox1.SelectedIndex = textsize

    End Sub

    ''  ↓　テキストバーを折り返す
    Private Sub テキストを右端で折り返すToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles テキストを右端で折り返すToolStripMenuItem.Click
        ' configdata(2) stores the wrap setting as 0 or 1, and the menu check mark is kept in step
        ' with it on each toggle.
        If configdata(2) = 0 Then
            TextBox1.WordWrap = True
            configdata(2) = 1
            テキストを右端で折り返すToolStripMenuItem.Checked = True
        Else
            TextBox1.WordWrap = False
            configdata(2) = 0
            テキストを右端で折り返すToolStripMenuItem.Checked = False
        End If
    End Sub
    Private Sub 入力チェックを行うToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 入力チェックを行うToolStripMenuItem.Click
        ' Only flips the configdata(1) flag and the check mark; the check itself is done
        ' elsewhere.
        If configdata(1) = 0 Then
            入力チェックを行うToolStripMenuItem.Checked = True
            configdata(1) = 1
        Else
            入力チェックを行うToolStripMenuItem.Checked = False
            configdata(1) = 0
        End If
    End Sub
    Private Sub クリップボード経由で挿入ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles クリップボード経由で挿入ToolStripMenuItem.Click
        ' The flag is stored as "0" or "1" in the Text property of cbKeiyudeInsert.
        If cbKeiyudeInsert.Text = "0" Then
            クリップボード経由で挿入ToolStripMenuItem.Checked = True
            cbKeiyudeInsert.Text = "1"
        Else
            クリップボード経由で挿入ToolStripMenuItem.Checked = False
            cbKeiyudeInsert.Text = "0"
        End If
    End Sub

    ''  ↓その他ボタン
    Private Sub ToolStripComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ToolStripComboBox1.SelectedIndexChanged
        ' Handles both user picks and the SelectedIndex writes from TextSizeUp and TextSizeDown,
        ' keeping textsize in step with the combo box.
        textsize = ToolStripComboBox1.SelectedIndex
        TextBox1.Font = New Font(TextBox1.Font.FontFamily.Name, texthairetsu(textsize))
        ScTextBox1.Font = New Font(TextBox1.Font.FontFamily.Name, texthairetsu(textsize))
        TextBox3.Font = New Font(TextBox1.Font.FontFamily.Name, texthairetsu(textsize))
    End Sub

    Private Sub バージョン情報ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles バージョン情報ToolStripMenuItem.Click
        ' Goes on only when configdata(19) holds exactly this string. Any other value shows the
        ' message and returns.
        If Not configdata(19) = "2521" Then
            MessageBox.Show("この機能は制限されています。", "確認",
             MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        Dim form4New As Form4 = New Form4
        ' A main window pinned on top would cover the dialog. So TopMost moves to Form4 while the
        ' dialog is open and comes back to the main window afterwards.
        If メインウィンドウを前面表示ToolStripMenuItem.Checked = True Then
            Me.TopMost = False
            form4New.TopMost = True
        End If
        form4New.ShowDialog()
        ' A form shown with ShowDialog is not disposed when it closes, so it is disposed here
        ' explicitly.
        form4New.Dispose()
        If メインウィンドウを前面表示ToolStripMenuItem.Checked = True Then
            Me.TopMost = True
        End If
    End Sub

    Private Sub ToolStripButton8_Click(sender As Object, e As EventArgs) Handles ToolStripButton8.Click
        '  ↓　新規
        shinkibefore()
    End Sub

    Private Sub ToolStripButton10_Click(sender As Object, e As EventArgs) Handles ToolStripButton10.Click
        filehiraku()
    End Sub

    Private Sub ToolStripButton9_Click(sender As Object, e As EventArgs) Handles ToolStripButton9.Click
        uwagakihozon()
    End Sub

    ''' <summary>
    ''' Polls the editor state on each tick. The row, column, character and byte counts, the caret
    ''' guide lines and the title are refreshed only while TextBox1 has focus. The Label3 count is
    ''' refreshed on every tick.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        If TextBox1.Focused Then
            ''  ↓　行列の変換
            Dim linei1 As Integer = SendMessage(TextBox1.Handle, EM_LINEFROMCHAR, -1, 0) + 1
            Dim moji1 As Integer = SendMessage(TextBox1.Handle, EM_LINEINDEX, -1, 0)
            Dim lineco1 As Integer = TextBox1.SelectionStart - moji1 + 1

            ' The row is shown one-based and the column zero-based. Example: caret at index 12 on
            ' a line that starts at 7 gives lineco1 = 6, shown as column 5.
            ToolStripLabel2.Text = "行:" & linei1.ToString & " 列:" & (lineco1 - 1).ToString

            ''  ↓　文字数と文字数（バイト）を表示
            Dim moji2 As String
            ' A selection is counted on its own. With nothing selected, the whole text is counted.
            If TextBox1.SelectedText.Length >= 1 Then
                moji2 = TextBox1.SelectedText
            Else
                moji2 = TextBox1.Text
            End If
            ' The label text names the encoding, so the byte count follows the encoding used for
            ' saving. For example, a kana character counts 2 bytes in Shift_JIS and 3 in UTF-8.
            Dim byteCount As Long = System.Text.Encoding.GetEncoding(ToolStripLabel1.Text).GetByteCount(moji2)
            ToolStripLabel4.Text = moji2.Length.ToString & "文字（" & byteCount.ToString & "byte）"
            Label5.Text = ToolStripLabel2.Text & " | " & ToolStripLabel4.Text

            ''  ↓　キャレットの位置を常に表示
            GetCaretLocation()
            SetColNo()
            SetLineNo()


            ''  ↓　タイトルバーにファイル開いているか表示させる
            Dim hozonHyouji As String = "(" & hozonNichiji & " 保存)"
            ' The saved-time part is dropped while hozonNichiji still holds DateTime's default
            ' value, which renders as this text under a year/month/day format.
            If hozonNichiji.ToString = "0001/01/01 0:00:00" Then
                hozonHyouji = ""
            End If

            ' henkoCheck holds the text from the last load or save, so any difference from the box
            ' marks the title as modified. An untitled, unchanged document keeps whatever title it
            ' already has.
            If henkoCheck <> TextBox1.Text Then
                Me.Text = "【*更新】" & hozonHyouji & openedfilepath
            Else
                If openedfilepath <> "" Then
                    Me.Text = hozonHyouji & openedfilepath
                End If
            End If
        Else
        End If

        ''  ↓　四角表示
        If CountSquare() > 0 Then
            ' Red when CountSquare finds at least one match, green when it finds none.
            Label3.ForeColor = Color.FromArgb(248, 0, 0)
        Else
            Label3.ForeColor = Color.FromArgb(31, 143, 87)
        End If
        Label3.Text = SHIKAKU & "x" & CountSquare().ToString

    End Sub


    ''' <summary>
    ''' Places two guide lines. shitasen runs across the box just below the caret's line, and
    ''' tatesen runs down at the caret's column. GetCaretPos reports the caret in client coordinates
    ''' of the window that owns it.
    ''' </summary>
    Private Sub GetCaretLocation()
        Dim pnt As POINTAPI
        GetCaretPos(pnt)
        ToolStripLabel3.Text = "X:" & pnt.x.ToString & " Y:" & pnt.y.ToString

        ' カーソル(キャレット)の下に線、色を付ける
        Dim shitasenHosei As Integer = 13
        ' shitasenHosei is the distance from the caret's top to the line drawn under the text.
        ' There is one value for each textsize from 1 to 15, and textsize 0 keeps 13.
        Select Case textsize
            Case Is = 1
                shitasenHosei = 14
            Case Is = 2
                shitasenHosei = 15
            Case Is = 3
                shitasenHosei = 17
            Case Is = 4
                shitasenHosei = 18
            Case Is = 5
                shitasenHosei = 21

            Case Is = 6
                shitasenHosei = 23

            Case Is = 7
                shitasenHosei = 25

            Case Is = 8
                shitasenHosei = 29

            Case Is = 9
                shitasenHosei = 31

            Case Is = 10
                shitasenHosei = 35

            Case Is = 11
                shitasenHosei = 37

            Case Is = 12
                shitasenHosei = 39

            Case Is = 13
                shitasenHosei = 50

            Case Is = 14
                shitasenHosei = 66

            Case Is = 15
                shitasenHosei = 99

        End Select
        ''一番上にきたときは表示文字が大きくなるのでその対応
        If pnt.y = 0 Then
            ' Example: textsize 4 on the first row in the font named below gives 18 + 1 + 3 = 22.
            shitasenHosei += 1
        End If
        If ToolStripLabel6.Text = "Meiryo UI" Then
            shitasenHosei += 3
        End If

        ''縦
        If pnt.y >= 0 Then
            ' Negative caret coordinates leave the lines where they were, but both lines are still
            ' made visible.
            shitasen.Left = 1
            shitasen.Top = pnt.y + shitasenHosei
            shitasen.Width = TextBox1.Width - 5
        End If
        ''横
        If pnt.x >= 0 Then
            ' The caret x is shifted by Button5's right edge, ScTextBox1's width and a fixed 11
            ' pixels to give tatesen's position on the form.
            tatesen.Left = pnt.x + 11 + Button5.Left + Button5.Width + ScTextBox1.Width
        End If
        tatesen.Top = 78
        tatesen.Height = TextBox1.Height - 3

        Label2.Text = textsize.ToString
        shitasen.Visible = True
        tatesen.Visible = True
    End Sub

    '''' ↓　ドラッグアンドドロップでファイルを開く
    Private Sub TextBox1_DragEnter(ByVal sender As Object,
            ByVal e As DragEventArgs) Handles TextBox1.DragEnter
        ' Only file drops get the Copy effect. For any other data the effect stays None, and no
        ' DragDrop event follows.
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            'ドラッグされたデータファイルドロップ形式の場合
            'コピー操作
            e.Effect = DragDropEffects.Copy
        End If
    End Sub
    ''' <summary>
    ''' Writes naiyou to filename with ".txt" appended, passing it through TextBox2 first. The file
    ''' is replaced, not appended to, and both branches write Shift_JIS.
    ''' </summary>
    Public Sub txtNiHozon(filename As String, naiyou As String)
        Me.TextBox2.Text = naiyou
        Dim nameone As String = filename & ".txt"
        If ToolStripLabel1.Text = "Shift_JIS" Then
            Dim objStW3 As StreamWriter
            objStW3 = New StreamWriter(nameone, False, System.Text.Encoding.GetEncoding("shift_jis"))
            objStW3.Write(Me.TextBox2.Text)
            objStW3.Close()
        Else
            Dim objStW4 As StreamWriter
            objStW4 = New StreamWriter(nameone, False, System.Text.Encoding.GetEncoding("shift_jis"))
            objStW4.Write(Me.TextBox2.Text)
            objStW4.Close()
        End If

    End Sub

    ''' <summary>
    ''' Opens the first dropped file in place of the current text. When configdata(30) is 1 and the
    ''' box holds unsaved edits, those edits are first saved, with a timestamp, at the top of
    ''' data\backup2.txt in the application folder.
    ''' </summary>
    Private Sub TextBox1_DragDrop(ByVal sender As Object,
            ByVal e As DragEventArgs) Handles TextBox1.DragDrop

        '''' ↓　まず、クリップバックアップを保存しておく
        Dim cfname1 As String = e.Data.GetData(DataFormats.FileDrop)(0)

        If configdata(30) = 1 Then
            ' The existing backup is read first because txtNiHozon replaces the whole file.
            ' Writing "(time)", the current text, a blank line and then the old content keeps the
            ' newest entry at the top.
            Dim textbori1 As New System.IO.StreamReader(My.Application.Info.DirectoryPath & "\data\backup2.txt",
                                             System.Text.Encoding.GetEncoding("shift_jis"))
            Dim backup2file As String = textbori1.ReadToEnd()
            textbori1.Close()
            If TextBox1.Text <> "" Then
                If henkoCheck <> TextBox1.Text Then
                    txtNiHozon(My.Application.Info.DirectoryPath & "\data\backup2",
                        "(" & DateTime.Now.ToString & ")" & vbNewLine &
                        TextBox1.Text &
                        vbNewLine & vbNewLine &
                        backup2file)
                End If
            End If
        End If

        openedfilepath = cfname1
        Me.Text = cfname1
        rirekiKoushin(openedfilepath)
        ReUndoReset()

        ichibansaisho = TextBox1.Text

        ' The file is always read as Shift-JIS, whatever encoding ToolStripLabel1 shows.
        Dim sr3 As New System.IO.StreamReader(cfname1,
                        System.Text.Encoding.GetEncoding("Shift-JIS"))
        'ファイルをすべて読み込む
        TextBox1.Text = sr3.ReadToEnd()
        TextBox1.SelectionStart = 0
        TextBox1.SelectionLength = 0
        ' All snapshots take the loaded text, so the dropped file starts out unmodified.
        ichibansaisho = TextBox1.Text
        hozonText = TextBox1.Text
        ichibansaigo = TextBox1.Text
        henkoCheck = TextBox1.Text
        'ファイルを閉じる
        sr3.Close()
        closecheck = TextBox1.Text
        TextBox1.Focus()
    End Sub


    Private Sub 他のツールを見るToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 他のツールを見るToolStripMenuItem.Click
        ' Uses the same configdata(19) check as the version dialog before opening a web page
        ' through the shell.
        If Not configdata(19) = "2521" Then
            MessageBox.Show("この機能は制限されています。", "確認",
             MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        Process.Start("http://homepage.example/tool.html")
    End Sub

    Private Sub ゲームで遊ぶToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ゲームで遊ぶToolStripMenuItem.Click
        If Not configdata(19) = "2521" Then
            MessageBox.Show("この機能は制限されています。", "確認",
             MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        Process.Start("http://homepage.example/game.html")
    End Sub

    ''' <summary>
    ''' colorwin.Text records whether Form5 is shown ("1") or not ("0"). Setting Owner keeps Form5
    ''' above the main window.
    ''' </summary>
    Private Sub ToolStripButton11_Click(sender As Object, e As EventArgs) Handles ToolStripButton11.Click
        If colorwin.Text = "0" Then
            Form5.Owner = Me
            Form5.Show()
            colorwin.Text = "1"
        Else
            Form5.Close()
            colorwin.Text = "0"
        End If
    End Sub

    Private Sub ToolStripButton12_Click(sender As Object, e As EventArgs) Handles ToolStripButton12.Click
        WebdeHiraku()
    End Sub

    ''' <summary>
    ''' Process.Start with a file path opens the file in the program associated with its extension,
    ''' so the file must exist on disk. An untitled document is saved first, and cancelling that
    ''' dialog leaves openedfilepath empty and stops here.
    ''' </summary>
    Private Sub WebdeHiraku()
        If openedfilepath = "" Then
            Label1.Text = "その前にまずファイルを保存しよう！"
            namaetsukehozon()
            If openedfilepath = "" Then
                Exit Sub
            End If
        End If
        Process.Start(openedfilepath)
    End Sub

    ''' <summary>
    ''' Opens the saved file in an external editor installed at a fixed path. On a 64-bit OS the
    ''' Program Files path is tried first and the x86 folder second. Any failure left over lands in
    ''' the outer Catch.
    ''' </summary>
    Private Sub ToolStripButton30_Click(sender As Object, e As EventArgs) Handles ToolStripButton30.Click
        If openedfilepath = "" Then
            Label1.Text = "その前にまずファイルを保存しよう！"
            namaetsukehozon()
            If openedfilepath = "" Then
                Exit Sub
            End If
        End If
        Try
            If Environment.Is64BitOperatingSystem Then
                Try
                    System.Diagnostics.Process.Start("C:\Program Files\sakura\sakura.exe", openedfilepath)
                Catch ex As Exception
                    System.Diagnostics.Process.Start("C:\Program Files (x86)\sakura\sakura.exe", openedfilepath)
                End Try
            Else
                System.Diagnostics.Process.Start("C:\Program Files\sakura\sakura.exe", openedfilepath)
            End If

        Catch ex As Exception
            MessageBox.Show("サクラエディタで起動できませんでした。以下の原因が考えられます。" &
                             vbNewLine & "・サクラエディタがインストールされていない" &
                             vbNewLine & "・インストールパスが通常と異なる",
                             "確認",
              MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    ''' <summary>
    ''' Reloads the current file from disk as Shift-JIS, replacing any unsaved edits in the box. It
    ''' then resets hozonText and henkoCheck, so the file counts as unmodified.
    ''' </summary>
    Private Sub ToolStripButton33_Click(sender As Object, e As EventArgs) Handles ToolStripButton33.Click
        Dim filepath As String = openedfilepath
        If filepath = "" Then
            MessageBox.Show("ファイルがまだ保存されていません。", "確認",
                           MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        Try
            Dim sr As New System.IO.StreamReader(filepath,
                    System.Text.Encoding.GetEncoding("Shift-JIS"))
            'ファイルをすべて読み込む
            TextBox1.Text = sr.ReadToEnd()
            'ファイルを閉じる
            sr.Close()
            hozonText = TextBox1.Text
            henkoCheck = TextBox1.Text
        Catch ex As Exception
            ' The path appears both in the message body and as the caption.
            MessageBox.Show("ファイルを開けませんでした。" &
                            vbNewLine & vbNewLine &
                            "以下の原因が考えられます。" &
                            vbNewLine & "・ファイル名を変更した" &
                            vbNewLine & "・ファイルを別のところに移動した" &
                            vbNewLine & vbNewLine &
                            filepath,
                            filepath,
                            MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    ''' <summary>
    ''' Same flow as WebdeHiraku: save first if untitled, then open with the associated program.
    ''' </summary>
    Private Sub ToolStripButton31_Click(sender As Object, e As EventArgs) Handles ToolStripButton31.Click
        If openedfilepath = "" Then
            Label1.Text = "その前にまずファイルを保存しよう！"
            namaetsukehozon()
            If openedfilepath = "" Then
                Exit Sub
            End If
        End If
        Process.Start(openedfilepath)
    End Sub

    ' Enter puts in CRLF, as Windows does; Mono's TextBox would put in a lone LF, and the code
    ' splits lines on vbCrLf.
    Private Sub TextBox1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox1.KeyPress
        If e.KeyChar = vbCr Then
            TextBox1.SelectedText = vbCrLf
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Each key is tested by its own If, not ElseIf. So after a Ctrl chord's block runs, the
    ''' unmodified key checks below are evaluated as well.
    ''' </summary>
    Private Sub KeyEnter(sender As Object, e As KeyEventArgs) Handles TextBox1.KeyDown
        If (e.Modifiers And Keys.Control) = Keys.Control Then
            If e.KeyCode = Keys.F Then
                'ctr+Fのとき
                ToolStripTextBox1.Focus()
                ToolStripTextBox1.SelectAll()
            End If
            If e.KeyCode = Keys.R Then
                'ctr+Rのとき

                ronbunOnOff(1)
            End If
            If e.KeyCode = Keys.T Then
                'ctr+Tのとき

                ReplaceWindowOpen()
            End If
            If e.KeyCode = Keys.B Then
                'ctr+bのとき

                tripleEyeMode()
            End If
            If e.KeyCode = Keys.N Then
                'ctr+Nのとき

                shinkibefore()
            End If
            If e.KeyCode = Keys.Q Then
                'ctr+Qのとき

                IsMainWinTopMost()
            End If

            ''  ↓　カーソル上下左右移動
            If e.KeyCode = Keys.Down Then
                'ctr+↓ 最後まで移動

                TextBox1.SelectionLength = 0
                ' Ctrl+Down finds the next CRLF after the caret and moves the caret onto it, the
                ' end of the current line. nextline is a String, so the search result is converted
                ' to text and compared as text. Example: "ab"CRLF"cd" with the caret at 0 gives 2
                ' and moves to 2. When the caret already sits just before a CRLF, the search
                ' restarts two characters later, past that CRLF.
                Dim mokuhyoshitaichi As Integer = TextBox1.SelectionStart     ''キャレットの位置を調べる
                Dim atoMoji As String = TextBox1.Text.Substring(mokuhyoshitaichi)
                Dim nextline As String = ""
                nextline = atoMoji.IndexOf(vbCrLf, StringComparison.OrdinalIgnoreCase)
                If nextline <> "0" Then
                    If nextline = "-1" Then
                        SendKeys.SendWait("{END}")
                    Else
                        TextBox1.SelectionStart = mokuhyoshitaichi + Integer.Parse(nextline)
                    End If
                Else
                    mokuhyoshitaichi = mokuhyoshitaichi + 2
                    If mokuhyoshitaichi <= TextBox1.Text.Length Then
                        Dim atoMoji2 As String = TextBox1.Text.Substring(mokuhyoshitaichi)
                        nextline = atoMoji2.IndexOf(vbCrLf, StringComparison.OrdinalIgnoreCase)
                        If nextline = "-1" Then
                            SendKeys.SendWait("{END}")
                        Else
                            TextBox1.SelectionStart = mokuhyoshitaichi + Integer.Parse(nextline)
                        End If
                    End If
                End If

                TextBox1.Focus()
                TextBox1.ScrollToCaret()
            End If
            If e.KeyCode = Keys.Up Then
                'ctr+↑　最初まで移動

                TextBox1.SelectionLength = 0
                ' Ctrl+Up finds the last CRLF before the caret and moves the caret onto its CR,
                ' the end of the previous line. Example: "ab"CRLF"cd" with the caret at 5 moves to
                ' 2. With no CRLF before the caret, the handler returns without moving.
                Dim mokuhyoueichi As Integer = TextBox1.SelectionStart     ''キャレットの位置を調べる
                Dim maeMoji As String = TextBox1.Text.Substring(0, mokuhyoueichi)
                Dim nextliner As String = ""
                nextliner = maeMoji.LastIndexOf(vbCrLf, StringComparison.OrdinalIgnoreCase)
                If nextliner = "-1" Then
                    Exit Sub
                End If
                TextBox1.SelectionStart = Integer.Parse(nextliner)

                TextBox1.Focus()
                TextBox1.ScrollToCaret()
            End If
            If e.KeyCode = Keys.Left Then
                'ctr+左 前の改行まで移動

                TextBox1.SelectionLength = 0
                ' Ctrl+Left looks for the last CRLF before the caret. When there is none, the
                ' caret goes to index 0.
                Dim mokuhyohidarichi As Integer = TextBox1.SelectionStart     ''キャレットの位置を調べる
                Dim maeMoji2 As String = TextBox1.Text.Substring(0, mokuhyohidarichi)
                Dim nextliner2 As String = ""
                nextliner2 = maeMoji2.LastIndexOf(vbCrLf, StringComparison.OrdinalIgnoreCase)
                If nextliner2 = "-1" Then
                    nextliner2 = "0"
                Else
                    nextliner2 = (Integer.Parse(nextliner2) + 3).ToString
                End If
                TextBox1.SelectionStart = Integer.Parse(nextliner2)

                TextBox1.Focus()
                TextBox1.ScrollToCaret()
            End If

        End If
        ' Escape clears the text only. openedfilepath and the snapshots stay as they were, so for
        ' a loaded file Timer1_Tick then shows the modified mark.
        If e.KeyCode = Keys.Escape Then
            '全部クリア
            ' Mono's TextBox throws when a long, scrolled selection is cleared, so the selection goes first.
            TextBox1.Select(0, 0)
            Me.TextBox1.Clear()
            TextBox1.SelectionStart = 0
            TextBox1.SelectionLength = 0
        End If
        If e.KeyCode = Keys.F10 Then
            '全文コピー

            e.Handled = True
            CopyRuZoh()
        End If

        If e.KeyCode = Keys.F9 Then
            '新規

            shinkibefore()
        End If
        If e.KeyCode = Keys.F1 Then
            ' テキストボックスにフォーカスを当てる
            If Me.WindowState = FormWindowState.Minimized Then
                ' A minimized window is restored first so that the focused box is visible.
                Me.WindowState = FormWindowState.Normal
            End If

            TextBox1.Focus()
        End If
        If e.KeyCode = Keys.F2 Then
            f2()
        End If
        If e.KeyCode = Keys.F3 Then
            f3()
        End If
        If e.KeyCode = Keys.F5 Then
            ' Webで開く

            WebdeHiraku()
        End If
        If e.KeyCode = Keys.F7 Then
            ' 検索

            shikakuKensakuFLG = 1
            KensakuKensakuUeVer()
        End If
        If e.KeyCode = Keys.F8 Then
            ' 検索2

            shikakuKensakuFLG = 1
            KensakuKensaku()
        End If
        If e.KeyCode = Keys.F6 Then
            ' 最初へ

            kaasoruWoSaishoni()
        End If
        If e.KeyCode = Keys.F12 Then
            ' 最後へ

            kaasoruWoSaigoni()
        End If
        If e.KeyCode = Keys.F11 Then
            ' 見える位置へ

            Dim Posx As Integer = Me.TextBox1.SelectionStart
            ' Jumping to the end first scrolls the view down. The second ScrollToCaret then has to
            ' scroll back up to reach the restored caret.
            Me.TextBox1.SelectionStart = Me.TextBox1.Text.Length
            Me.TextBox1.ScrollToCaret()
            Me.TextBox1.SelectionStart = Posx
            Me.TextBox1.ScrollToCaret()
        End If

    End Sub

End Class
