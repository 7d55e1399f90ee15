' Runs text search, a snapshot undo/redo history, sub-window toggles and the column ruler and
' line-number gutter for the main editor TextBox1, as part of Form1. Forward and backward search
' share the case mode, which is read from ToolStripButton15's caption. They also share
' shikakuKensakuFLG, which every search that finds a hit or reports none clears. The forward
' search also keeps zenkaiIcchi and zenkaiMoji between calls. TextChanged appends snapshots to
' UndoTable, and Undo and Redo move TextPosition through them, raising TextchangeFlag so their own
' text change is not recorded. PreSetColNo must run before SetColNo, because it builds the colNo,
' memori and textZahyo data that SetColNo slices.
Imports System.Runtime.InteropServices
Imports System.Text

Partial Public Class Form1
    Inherits Form

#Region "各ウィンドウのオープンフラグ操作"
    ''' <summary>
    ''' phrase.Text serves as Form2's open flag ("0" closed, "1" open). The first call sets
    ''' ownership from the full-display menu check, refreshes labels with labelrenewal = 1 and shows
    ''' the form. Later calls only restore it from minimized and move focus to the grid of the tab
    ''' named by phraseTab.Text.
    ''' </summary>
    Private Sub f2()
        If phrase.Text = "0" Then
            If サブウィンドウを全面表示ToolStripMenuItem.Checked = True Then
                Form2.Owner = Me
            Else
                Form2.Owner = Nothing
            End If
            labelrenewal = 1
            labelname()
            Form2.Show()
            phrase.Text = "1"
        Else
            '最小化されていたら標準表示に戻す
            If Form2.WindowState = FormWindowState.Minimized Then
                Form2.WindowState = FormWindowState.Normal
            End If

            ' phraseTab.Text must hold an integer; Integer.Parse throws on anything else, and the
            ' same value chooses which grid gets focus below.
            Form2.TabControl1.SelectedIndex = Integer.Parse(phraseTab.Text)

            '他のウィンドウに重なっていた場合全面表示してTEXTBOXにフォーカスを移す。
            If Integer.Parse(phraseTab.Text) = 0 Then
                Form2.DataGridView1.Focus()
                Form2.DataGridView1.Select()
            Else
                Form2.DataGridView2.Focus()
                Form2.DataGridView2.Select()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same open-flag scheme as f2, using template.Text and labelrenewal = 2. Form3 has one grid,
    ''' so no tab is chosen.
    ''' </summary>
    Private Sub f3()
        If template.Text = "0" Then
            If サブウィンドウを全面表示ToolStripMenuItem.Checked = True Then
                Form3.Owner = Me
            Else
                Form3.Owner = Nothing
            End If
            labelrenewal = 2
            labelname()
            Form3.Show()
            template.Text = "1"
        Else
            '最小化されていたら標準表示に戻す
            If Form3.WindowState = FormWindowState.Minimized Then
                Form3.WindowState = FormWindowState.Normal
            End If
            '他のウィンドウに重なっていた場合全面表示してTEXTBOXにフォーカスを移す。
            Form3.DataGridView1.Focus()
            Form3.DataGridView1.Select()
        End If
    End Sub

#End Region

#Region "メニューツールバー操作"

    Private Sub ToolStripButton14_Click(sender As Object, e As EventArgs) Handles ToolStripButton14.Click
        TextBox1.Text = ichibansaisho
    End Sub

    Private Sub ToolStripButton13_Click(sender As Object, e As EventArgs) Handles ToolStripButton13.Click
        TextBox1.Text = ichibansaigo
    End Sub

    ''' <summary>
    ''' Counts non-overlapping matches. It finds the first match, then cuts the text through the end
    ''' of that match, and repeats until IndexOf gives -1. Example: "abab a" with "ab" finds 0,
    ''' leaving "ab a", then 0 again, leaving " a", so the result is 2. "aaa" with "aa" gives 1, not
    ''' 2. The index is held in a String and compared with "-1".
    ''' </summary>
    Public Function ittiKensuu() As Integer
        Dim kensakuTaisho As String = TextBox1.Text  '検索対象
        Dim kensaku As String = ToolStripTextBox1.Text  '検索文字列
        Dim ichi As String = ""  '検索文字の位置
        Dim i As Integer = 0


        While ichi <> "-1"
            ' The button caption names what a click will switch to, so this caption means the
            ' search is currently case-insensitive. The same test appears in both search methods.
            If ToolStripButton15.Text = "クリック：大文字と小文字を区別して、検索します" Then
                ichi = kensakuTaisho.IndexOf(kensaku, StringComparison.OrdinalIgnoreCase)
            Else
                ichi = kensakuTaisho.IndexOf(kensaku)
            End If

            If ichi <> "-1" Then
                kensakuTaisho = kensakuTaisho.Remove(0, Int32.Parse(ichi) + kensaku.Length)
                i = i + 1
            End If
        End While

        Return i
    End Function

    ''' <summary>
    ''' Length lost by removing every SHIKAKU; this equals the number of occurrences only while
    ''' SHIKAKU is one character long. No return type is declared, so the result is an Object.
    ''' </summary>
    Public Function CountSquare()
        Return Me.TextBox1.Text.Length - Me.TextBox1.Text.Replace(SHIKAKU, "").Length
    End Function


    Private Sub ToolStripButton17_Click(sender As Object, e As EventArgs) Handles ToolStripButton17.Click
        KensakuKensakuUeVer()
    End Sub

    Private Sub ToolStripButton16_Click(sender As Object, e As EventArgs) Handles ToolStripButton16.Click
        KensakuKensaku()
    End Sub

    ''' <summary>
    ''' Backward search with wrap-around. It looks for the last match lying wholly before the
    ''' selection start. If there is none there but one exists elsewhere, it moves the caret to the
    ''' end and runs once more. If there is none anywhere, it reports this and leaves the caret at
    ''' the end.
    ''' </summary>
    Public Sub KensakuKensakuUeVer()

        Dim SEARTXT As String
        ' With shikakuKensakuFLG = 1 the search looks for SHIKAKU instead of the toolbar text.
        If shikakuKensakuFLG = 1 Then
            SEARTXT = SHIKAKU
        Else
            SEARTXT = ToolStripTextBox1.Text
        End If

        If SEARTXT = "" Then
            MessageBox.Show("検索する文字が入力されていません。", "確認",
              MessageBoxButtons.OK, MessageBoxIcon.Information)
            ToolStripLabel5.Text = "0件一致"
            Exit Sub
        End If

        '見つかった文字の最初の位置
        Dim pos As Integer
        Dim pos2 As Integer
        Dim targetStr As String
        Dim secStr As String
        Dim thirdStr As String
        Do
            pos2 = Me.TextBox1.SelectionStart '選択している文字の１文字目の位置を取得

            ' Only text before the selection start is searched, so the current hit is skipped.
            ' Example: in "abcabc" with the second "abc" selected (start 3), targetStr is "abc"
            ' and the hit is 0. On the next press targetStr is empty, so -1 is returned while pos
            ' is 3, and the loop wraps to the end.
            targetStr = TextBox1.Text.Substring(0, pos2) '対象文字列から作成
            secStr = SEARTXT  '検索する文字列から作成
            thirdStr = ""

            If ToolStripButton15.Text = "クリック：大文字と小文字を区別して、検索します" Then
                thirdStr = targetStr.LastIndexOf(secStr, StringComparison.OrdinalIgnoreCase) 'thirdStrに位置を代入
                pos = TextBox1.Text.LastIndexOf(secStr, StringComparison.OrdinalIgnoreCase)
            Else
                thirdStr = targetStr.LastIndexOf(secStr) 'thirdStrに位置を代入
                pos = TextBox1.Text.LastIndexOf(secStr)
            End If

            ' Both -1 means the text has no match at all. pos is checked over the whole text so
            ' the wrap loop cannot spin forever.
            If thirdStr = "-1" And pos = "-1" Then
                MessageBox.Show("検索文字列は見つかりませんでした。", "確認",
              MessageBoxButtons.OK, MessageBoxIcon.Information)
                Me.TextBox1.SelectionStart = Me.TextBox1.Text.Length
                Me.TextBox1.Select(Me.TextBox1.SelectionStart, 0)
                ToolStripLabel5.Text = "0件一致"
                Me.TextBox1.Focus()
                Me.TextBox1.ScrollToCaret()
                shikakuKensakuFLG = 0
                Exit Sub
            End If
            ' The second pass starts at the text end, so the whole text is searched and, since pos
            ' was not -1, a hit is certain. The loop therefore runs at most twice.
            If thirdStr <> "-1" Then
                Exit Do
            Else Me.TextBox1.SelectionStart = Me.TextBox1.Text.Length  '末尾に戻して検索し直す
            End If
        Loop
        Me.TextBox1.SelectionStart = Int32.Parse(thirdStr)  '見つかった位置を選択する
        Me.TextBox1.Select(Me.TextBox1.SelectionStart, secStr.Length)  '見つかった文字列を選択する
        Me.TextBox1.Focus()
        Me.TextBox1.ScrollToCaret()
        ' The match count is shown only when configdata(20) is "1" and this was not a SHIKAKU
        ' search.
        If configdata(20) = "1" And shikakuKensakuFLG = 0 Then
            ToolStripLabel5.Text = ittiKensuu.ToString + "件一致"
        End If
        shikakuKensakuFLG = 0
    End Sub

    ''' <summary>
    ''' Forward search with wrap-around. zenkaiIcchi and zenkaiMoji hold the start and text of the
    ''' last hit. If the caret still sits on that hit, searching starts just past it; otherwise it
    ''' starts at the caret itself.
    ''' </summary>
    Public Sub KensakuKensaku()

        Dim SEARTXT As String
        If shikakuKensakuFLG = 1 Then
            SEARTXT = SHIKAKU
        Else
            SEARTXT = ToolStripTextBox1.Text
        End If

        If SEARTXT = "" Then
            MessageBox.Show("検索する文字が入力されていません。", "確認",
              MessageBoxButtons.OK, MessageBoxIcon.Information)
            ToolStripLabel5.Text = "0件一致"
            Exit Sub
        End If

        '見つかった文字の最初の位置
        Dim pos As Integer
        Dim pos2 As Integer
        Dim pos3 As Integer
        Dim targetStr As String
        Dim secStr As String
        Dim thirdStr As String
        Do
            pos2 = Me.TextBox1.SelectionStart '選択している文字の１文字目の位置を取得
            pos3 = 0
            '直前に同じ検索をかけていた場合はひとつ先から検索する
            If zenkaiIcchi <> Me.TextBox1.SelectionStart Or
                        zenkaiMoji <> SEARTXT Then
                pos3 = 1  '直前に指定された文字を選択していない場合フラグをON
            End If
            ' pos3 = 1 means a fresh search that starts at the caret itself. The skip stops at the end
            ' of the text, which the last hit may pass once it has been deleted.
            If pos3 = 1 Then
                targetStr = TextBox1.Text.Substring(pos2) '検索開始pos以後の対象文字列から作成
            Else targetStr = TextBox1.Text.Substring(Math.Min(pos2 + SEARTXT.Length, TextBox1.Text.Length)) '検索開始pos以後の対象文字列から作成
            End If
            secStr = SEARTXT  '検索する文字列から作成
            thirdStr = ""

            If ToolStripButton15.Text = "クリック：大文字と小文字を区別して、検索します" Then
                thirdStr = targetStr.IndexOf(secStr, StringComparison.OrdinalIgnoreCase) 'thirdStrに位置を代入
                pos = TextBox1.Text.IndexOf(secStr, StringComparison.OrdinalIgnoreCase)
            Else
                thirdStr = targetStr.IndexOf(secStr) 'thirdStrに位置を代入
                pos = TextBox1.Text.IndexOf(secStr)
            End If

            ' With no match anywhere, the caret goes to 0 and this empty result is recorded as the
            ' last search.
            If thirdStr = "-1" And pos = "-1" Then
                MessageBox.Show("検索文字列は見つかりませんでした。", "確認",
                  MessageBoxButtons.OK, MessageBoxIcon.Information)
                Me.TextBox1.SelectionStart = 0
                Me.TextBox1.Select(Me.TextBox1.SelectionStart, 0)
                ToolStripLabel5.Text = "0件一致"
                zenkaiIcchi = Me.TextBox1.SelectionStart
                zenkaiMoji = SEARTXT
                Me.TextBox1.Focus()
                Me.TextBox1.ScrollToCaret()
                shikakuKensakuFLG = 0
                Exit Sub
            End If
            If thirdStr <> "-1" Then
                Exit Do
            Else
                ' Clearing zenkaiMoji forces the retry to count as fresh (pos3 = 1), so the match
                ' at index 0 is not skipped. As in the backward search, at most two passes run.
                Me.TextBox1.SelectionStart = 0  '先頭に戻して検索し直す
                zenkaiMoji = ""
            End If
        Loop

        ' thirdStr is relative to targetStr. For a fresh search that begins at pos2; otherwise it
        ' begins secStr.Length further on, so that length is added back.
        If pos3 = 1 Then  '位置が直前のままだった場合フラグを見て文字数を調整
            Me.TextBox1.SelectionStart = pos2 + Int32.Parse(thirdStr) '見つかった位置を選択する
            Me.TextBox1.Select(Me.TextBox1.SelectionStart, secStr.Length) '見つかった文字列を選択する
        Else
            Me.TextBox1.SelectionStart = pos2 + Int32.Parse(thirdStr) + secStr.Length '見つかった位置を選択する
            Me.TextBox1.Select(Me.TextBox1.SelectionStart, secStr.Length) '見つかった文字列を選択する
        End If

        ' Recorded so that the next call can tell whether the caret still rests on this hit.
        zenkaiIcchi = Me.TextBox1.SelectionStart
        zenkaiMoji = SEARTXT
        Me.TextBox1.Focus()
        Me.TextBox1.ScrollToCaret()
        If configdata(20) = "1" And shikakuKensakuFLG = 0 Then
            ToolStripLabel5.Text = ittiKensuu.ToString + "件一致"
        End If
        shikakuKensakuFLG = 0
    End Sub


    ''' <summary>
    ''' The caption states what the next click does, and the search code compares against the exact
    ''' wording "クリック：大文字と小文字を区別して、検索します". Rewording it means changing those comparisons too.
    ''' </summary>
    Private Sub ToolStripButton15_Click(sender As Object, e As EventArgs) Handles ToolStripButton15.Click

        If ToolStripButton15.Text = "クリック：大文字と小文字を区別して、検索します" Then
            ToolStripButton15.Image = My.Resources.wtt18
            ToolStripButton15.Text = "クリック：大文字と小文字を区別せずに、検索します"
        Else
            ToolStripButton15.Image = My.Resources.wtt18b
            ToolStripButton15.Text = "クリック：大文字と小文字を区別して、検索します"
        End If
    End Sub

    ''' <summary>
    ''' Enter in the search box runs a forward search.
    ''' </summary>
    Private Sub ToolStripTextBox1_KeyDown(sender As Object, e As KeyEventArgs) Handles ToolStripTextBox1.KeyDown
        If e.KeyCode = Keys.Enter Then
            KensakuKensaku()
        End If
    End Sub

    Private Sub メインウィンドウを前面表示ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles メインウィンドウを前面表示ToolStripMenuItem.Click
        IsMainWinTopMost()
    End Sub

    ''' <summary>
    ''' Flips TopMost, keeping the menu check, configdata(29) and the toolbar image and tooltip in
    ''' step with it.
    ''' </summary>
    Private Sub IsMainWinTopMost()
        If メインウィンドウを前面表示ToolStripMenuItem.Checked = True Then
            Me.TopMost = False
            メインウィンドウを前面表示ToolStripMenuItem.Checked = False
            configdata(29) = 0
            ToolStripButton34.Image = My.Resources.wtt37b
            ToolStripButton34.ToolTipText = "クリック⇒このウィンドウを最前面に表示させる" & vbCrLf &
                        "(地味機能ですが、超便利機能だと思います。" & vbCrLf &
                        " Windows11からは標準機能で任意のウィンドウを最前面表示できるみたいですが…)"
        Else
            Me.TopMost = True
            メインウィンドウを前面表示ToolStripMenuItem.Checked = True
            configdata(29) = 1
            ToolStripButton34.Image = My.Resources.wtt37a
            ToolStripButton34.ToolTipText = "クリック⇒このウィンドウの最前面表示を解除する" & vbCrLf &
                        "(地味機能ですが、超便利機能だと思います。" & vbCrLf &
                        " Windows11からは標準機能で任意のウィンドウを最前面表示できるみたいですが…)"
        End If
    End Sub

    ''' <summary>
    ''' Only sub-windows whose open flag is "1" have their Owner changed now. f2 and f3 read this
    ''' check when they open a window later. The setting is saved in configdata(12).
    ''' </summary>
    Private Sub サブウィンドウを全面表示ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles サブウィンドウを全面表示ToolStripMenuItem.Click
        If サブウィンドウを全面表示ToolStripMenuItem.Checked = True Then
            If template.Text = "1" Then Form3.Owner = Nothing
            If phrase.Text = "1" Then Form2.Owner = Nothing
            サブウィンドウを全面表示ToolStripMenuItem.Checked = False
            configdata(12) = 0
        Else
            If template.Text = "1" Then Form3.Owner = Me
            If phrase.Text = "1" Then Form2.Owner = Me
            サブウィンドウを全面表示ToolStripMenuItem.Checked = True
            configdata(12) = 1
        End If
    End Sub

    Private Sub 挿入後メインフォームにフォーカスを移すToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 挿入後メインフォームにフォーカスを移すToolStripMenuItem.Click
        If 挿入後メインフォームにフォーカスを移すToolStripMenuItem.Checked = True Then
            挿入後メインフォームにフォーカスを移すToolStripMenuItem.Checked = False
            configdata(13) = 0
        Else
            挿入後メインフォームにフォーカスを移すToolStripMenuItem.Checked = True
            configdata(13) = 1
        End If
    End Sub

    Private Sub ToolStripButton18_Click(sender As Object, e As EventArgs) Handles ToolStripButton18.Click
        ronbunOnOff(0)
    End Sub

    ''' <summary>
    ''' The mode's on/off state lives in ToolStripButton18's caption, which OnClipBoardChanged
    ''' tests. Turning it on clears any text already on the clipboard.
    ''' </summary>
    Public Sub ronbunOnOff(infoDasu As Integer)
        If ToolStripButton18.Text = "論文王モードをオンにします(CTRL+R)" Then
            ToolStripButton18.Image = My.Resources.wtt20a
            ToolStripButton18.Text = "論文王モードをオフにします(CTRL+R)"
            '論文王モードON時の文字列を表示
            Label4.Text = "論文王モードON！(他画面などでコピーしたテキストが、カーソル位置に自動でセットされていきます)"
            If Clipboard.ContainsText = True Then
                Clipboard.Clear()
            End If
        Else
            ToolStripButton18.Image = My.Resources.wtt20b
            ToolStripButton18.Text = "論文王モードをオンにします(CTRL+R)"
            Label4.Text = ""
        End If
    End Sub


    ''' <summary>
    ''' While the mode is on, each clipboard text change is inserted at the caret, replacing any
    ''' selection, followed by a line break.
    ''' </summary>
    Private Sub OnClipBoardChanged(ByVal sender As Object, _
                                   ByVal args As ClipboardEventArgs)
        If ToolStripButton18.Text <> "論文王モードをオンにします(CTRL+R)" Then '論文王モードOFF時はペーストせず、何もしない。
            TextBox1.Paste(args.Text & vbCrLf)
        End If
    End Sub


    Private Sub ToolStripButton19_Click(sender As Object, e As EventArgs) Handles ToolStripButton19.Click
        ReplaceWindowOpen()
    End Sub

    ''' <summary>
    ''' saishomoji keeps the last non-empty selection, so with nothing selected the previous search
    ''' target is offered again. The text is set after Show, then the field is selected.
    ''' </summary>
    Private Sub ReplaceWindowOpen()
        If Me.TextBox1.SelectedText.Length > 0 Then
            saishomoji = Me.TextBox1.SelectedText
        End If
        Form7.Owner = Me
        Form7.Show()
        Form7.txtTaisho.Text = saishomoji
        Form7.txtTaisho.Select()
    End Sub

    ''' <summary>
    ''' UndoTable holds full-text snapshots with their selection. TextPosition is the current entry
    ''' and UndoPosition the furthest entry Redo may reach. Setting TextchangeFlag first makes the
    ''' TextChanged fired by the assignment skip recording once. Position 0 is the floor.
    ''' </summary>
    Private Sub Undo()
        If TextPosition = 0 Then
        Else
            TextchangeFlag = True
            TextPosition = TextPosition - 1
            TextBox1.Text = UndoTable(TextPosition).uText
            TextBox1.SelectionStart = UndoTable(TextPosition).uSelstart
            TextBox1.SelectionLength = UndoTable(TextPosition).uSellength
            TextBox1.ScrollToCaret()
        End If
    End Sub

    ''' <summary>
    ''' Moves forward only while entries beyond the current one exist, using the same flag handshake
    ''' as Undo.
    ''' </summary>
    Private Sub Redo()
        If TextPosition < UndoPosition Then
            TextchangeFlag = True
            TextPosition = TextPosition + 1
            TextBox1.Text = UndoTable(TextPosition).uText
            TextBox1.SelectionStart = UndoTable(TextPosition).uSelstart
            TextBox1.SelectionLength = UndoTable(TextPosition).uSellength
            TextBox1.ScrollToCaret()
        End If
    End Sub

    ''' <summary>
    ''' Each recorded change writes a snapshot at TextPosition + 1 and resizes the table to end
    ''' there, which drops any redo entries. Example: entries 0..5, undo twice to 3, then typing
    ''' writes entry 4, the table becomes 0..4 and UndoPosition is 4.
    ''' </summary>
    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged
        If TextchangeFlag = False Then
            TextPosition = TextPosition + 1
            ReDim Preserve UndoTable(TextPosition)
            UndoPosition = TextPosition
            UndoTable(TextPosition).uSellength = TextBox1.SelectionLength
            UndoTable(TextPosition).uSelstart = TextBox1.SelectionStart
            UndoTable(TextPosition).uText = TextBox1.Text
        Else
            TextchangeFlag = False
        End If
    End Sub

    ''' <summary>
    ''' Cuts history back to entry 0 only; Preserve keeps that entry's snapshot.
    ''' </summary>
    Private Sub ReUndoReset()
        '上書き、削除、RRU挿入、UU挿入、後ReUndo可能状態からのReUndo時に再確定
        ReDim Preserve UndoTable(0)
        TextPosition = 0
        UndoPosition = 0
    End Sub


    Private Sub ToolStripButton20_Click(sender As Object, e As EventArgs) Handles ToolStripButton20.Click
        Undo()
    End Sub

    Private Sub ToolStripButton21_Click(sender As Object, e As EventArgs) Handles ToolStripButton21.Click
        Redo()
    End Sub

    Private Sub 終了ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 終了ToolStripMenuItem.Click
        'Me.Close()でフォームが閉じ、Form_closeにて終了する。
        Me.Close()
    End Sub

    ''' <summary>
    ''' phrasei must be set before phraseInsert is called; the date uses DateTime's default format
    ''' for the current culture.
    ''' </summary>
    Private Sub 現在日時を挿入ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 現在日時を挿入ToolStripMenuItem.Click
        Form2.phrasei = DateTime.Now.ToString
        Form2.phraseInsert()
    End Sub

    Private Sub フレーズをクイック挿入ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles フレーズをクイック挿入ToolStripMenuItem.Click
        Form2.phrasei = ToolStripTextBox2.Text
        Form2.phraseInsert()
    End Sub

    Private Sub テンプレートを再挿入ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles テンプレートを再挿入ToolStripMenuItem.Click
        Form2.phrasei = ToolStripTextBox3.Text
        Form2.phraseInsert()
    End Sub

    Private Sub ToolStripButton22_Click(sender As Object, e As EventArgs) Handles ToolStripButton22.Click
        'TripleEYE MODEに切り換える
        tripleEyeMode()
    End Sub
    ''' <summary>
    ''' configdata(15) cycles 0, 1, 2, 0; any value other than 0 or 1 returns to 0 with the system
    ''' window colours.
    ''' </summary>
    Public Sub tripleEyeMode()
        'TripleEYE MODEに切り換える
        If configdata(15) = 0 Then
            configdata(15) = 1
            TextBox1.BackColor = Color.Black
            TextBox1.ForeColor = Color.FromArgb(0, 255, 0)
        ElseIf configdata(15) = 1 Then
            configdata(15) = 2
            TextBox1.BackColor = Color.FromArgb(255, 255, 255)
            TextBox1.ForeColor = Color.FromArgb(224, 224, 224)
        Else
            configdata(15) = 0
            TextBox1.BackColor = Color.FromKnownColor(KnownColor.Window)
            TextBox1.ForeColor = Color.FromKnownColor(KnownColor.WindowText)
        End If
    End Sub

    Private Sub ToolStripButton23_Click_1(sender As Object, e As EventArgs) Handles ToolStripButton23.Click
    End Sub

    ''' <summary>
    ''' Only Yes overwrites slots 16 and 17; No and Cancel leave them as they are.
    ''' </summary>
    Private Sub Twitterの連携を解除するToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles Twitterの連携を解除するToolStripMenuItem.Click
        Dim result As DialogResult = MessageBox.Show("Twitterの認証情報をクリアします。" & vbCr &
            "ツイートやタイムラインを見ることが出来なくなりますがよろしいですか？",
                                                     "確認",
                                                     MessageBoxButtons.YesNoCancel,
                                                     MessageBoxIcon.Exclamation,
                                                     MessageBoxDefaultButton.Button2)
        If result = DialogResult.Yes Then
            configdata(16) = "NOTHING"
            configdata(17) = "NOTHING"
        End If
    End Sub

    Private Sub ToolStripButton24_Click_1(sender As Object, e As EventArgs) Handles ToolStripButton24.Click


    End Sub

    Private Sub ToolStripButton25_Click(sender As Object, e As EventArgs) Handles ToolStripButton25.Click

    End Sub

    ''' <summary>
    ''' Both strings grow in 10-character blocks: a label i*10 padded with spaces to 10 characters,
    ''' and a "....l....|" block, so the two stay aligned. Example: i = 5 appends "50" and 8 spaces.
    ''' For i of 1000 or more the padding from the previous step is reused. The strings are appended
    ''' to, so a second call lengthens them.
    ''' </summary>
    Public Sub PreSetColNo()
        '桁番号と目盛りの文字列を作成
        For i As Integer = 1 To CInt(250 + memoriIkutsuMade / 10)
            colNo &= (i * 10).ToString
            Select Case i
                Case Is < 10
                    kuuhaku = "        "
                Case Is < 100
                    kuuhaku = "       "
                Case Is < 1000
                    kuuhaku = "      "
            End Select
            colNo &= kuuhaku
            memori &= "....l....|"
        Next

        'フォントサイズごとの座標テーブルを作成
        For j As Integer = 0 To 15
            textZahyo(j, 0) = j
        Next
        For j As Integer = 0 To 15
            textZahyo(j, 1) = texthairetsu(j)
        Next
        textZahyo(0, 2) = 4
        textZahyo(1, 2) = 4
        textZahyo(2, 2) = 4
        textZahyo(3, 2) = 5
        textZahyo(4, 2) = 5
        textZahyo(5, 2) = 6
        textZahyo(6, 2) = 6
        textZahyo(7, 2) = 7
        textZahyo(8, 2) = 8
        textZahyo(9, 2) = 8
        textZahyo(10, 2) = 9
        textZahyo(11, 2) = 10
        textZahyo(12, 2) = 10
        textZahyo(13, 2) = 13
        textZahyo(14, 2) = 17
        textZahyo(15, 2) = 25
        textZahyo(0, 3) = 6
        textZahyo(1, 3) = 6
        textZahyo(2, 3) = 7
        textZahyo(3, 3) = 8
        textZahyo(4, 3) = 8
        textZahyo(5, 3) = 10
        textZahyo(6, 3) = 11
        textZahyo(7, 3) = 12
        textZahyo(8, 3) = 14
        textZahyo(9, 3) = 15
        textZahyo(10, 3) = 16
        textZahyo(11, 3) = 18
        textZahyo(12, 3) = 19
        textZahyo(13, 3) = 24
        textZahyo(14, 3) = 32
        textZahyo(15, 3) = 48
    End Sub

    ''' <summary>
    ''' Builds the two-line ruler shown in TextBox3. Win32 messages with -1 give the caret's line
    ''' number and the index where that line starts, which yields a 1-based character column. The
    ''' line's text is then cut out of TextBox1.Text by dropping earlier CRLF-separated lines.
    ''' </summary>
    Private Sub SetColNo()
        Dim gyou As Integer
        Dim gyouHead As Integer
        Dim retsu As Integer
        Dim gyouText As String
        Dim caret As POINTAPI
        Try
            gyou = SendMessage(TextBox1.Handle, EM_LINEFROMCHAR, -1, 0) + 1  'カーソルのある行
            gyouHead = SendMessage(TextBox1.Handle, EM_LINEINDEX, -1, 0)  '行頭の位置
            retsu = TextBox1.SelectionStart - gyouHead + 1
            gyouText = TextBox1.Text
            gyou = gyou - 1
            Do While gyou > 0
                gyouText = gyouText.Remove(0, gyouText.IndexOf(vbCrLf, StringComparison.OrdinalIgnoreCase) + 2)
                gyou = gyou - 1
            Loop
            If gyouText.IndexOf(vbCrLf, StringComparison.OrdinalIgnoreCase) <> -1 Then
                gyouText = gyouText.Remove(gyouText.IndexOf(vbCrLf, StringComparison.OrdinalIgnoreCase))
            End If
            ' The caret's pixel x is turned into hosei, a count of textZahyo steps. Example:
            ' textsize 0 (threshold 4, step 6) and x = 40 subtract 6 six times to reach 4, so
            ' hosei is 6.
            GetCaretPos(caret)
            If caret.x < 0 Then
                TextBox3.Text = "（´-`）.｡oO(カーソルが画面外かも...)"
                Exit Sub
            End If
            Dim zahyoX As Integer = caret.x
            Dim hosei As Integer = 0
            Do While zahyoX > textZahyo(textsize, 2)
                hosei = hosei + 1
                zahyoX = zahyoX - textZahyo(textsize, 3)
            Loop
            ' Characters before the caret are counted as bytes in code page 932, so a two-byte
            ' character takes two ruler columns. At the line end the whole line is counted.
            Dim byteSuu As Integer
            If retsu - 1 <> gyouText.Length Then
                byteSuu = Encoding.GetEncoding(932).GetByteCount(gyouText.Remove(retsu - 1))
            Else
                byteSuu = Encoding.GetEncoding(932).GetByteCount(gyouText)
            End If
            Dim colNoHyouji As String = colNo
            Dim memoriHyouji As String = memori
            ' The ruler is shifted by byteSuu - hosei and cut to memoriIkutsuMade characters. A
            ' negative or overlong offset makes Remove throw, and the Catch then shows the
            ' fallback text.
            colNoHyouji = colNoHyouji.Remove(0, byteSuu - hosei)
            memoriHyouji = memoriHyouji.Remove(0, byteSuu - hosei)
            colNoHyouji = colNoHyouji.Remove(memoriIkutsuMade)
            memoriHyouji = memoriHyouji.Remove(memoriIkutsuMade)
            TextBox3.Text = colNoHyouji & vbCrLf & memoriHyouji
        Catch ex As Exception
            Console.WriteLine("ERROR!!")
            TextBox3.Text = "´ω｀)ノ"
        End Try
    End Sub

    ''' <summary>
    ''' Fills the gutter with 120 consecutive numbers starting at the first visible line; that
    ''' message's value is 0-based, hence the + 1. gyou starts at its default of 0.
    ''' </summary>
    Private Sub SetLineNo()
        Dim topLine As Integer = SendMessage(TextBox1.Handle, EM_GETFIRSTVISIBLELINE, 0, 0) + 1  '表示されている先頭行
        Dim gyou As Integer
        Dim bangou As String = ""
        Do While gyou <> 120
            If bangou = "" Then
                bangou = GetFormat(gyou + topLine)
            Else
                bangou = bangou & vbCrLf & GetFormat(gyou + topLine)
            End If
            gyou = gyou + 1
        Loop
        ScTextBox1.Text = bangou
    End Sub

    ''' <summary>
    ''' Right-aligns to three characters: 7 gives "  7" and 42 gives " 42". Four or more digits are
    ''' returned without padding.
    ''' </summary>
    Private Function GetFormat(row As Integer) As String
        Dim keta As String
        Select Case Len(row.ToString)
            Case 1
                keta = "  " & row.ToString
            Case 2
                keta = " " & row.ToString
            Case 3
                keta = row.ToString
            Case Else
                keta = row.ToString
        End Select
        Return keta
    End Function

    Private Sub 昇順でTLを取得するToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 昇順でTLを取得するToolStripMenuItem.Click
        If 昇順でTLを取得するToolStripMenuItem.Checked = True Then
            昇順でTLを取得するToolStripMenuItem.Checked = False
            configdata(21) = 0
        Else
            昇順でTLを取得するToolStripMenuItem.Checked = True
            configdata(21) = 1
        End If
    End Sub

    Private Sub 取得したTLの内新規のもののみ表示ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 取得したTLの内新規のもののみ表示ToolStripMenuItem.Click
        If 取得したTLの内新規のもののみ表示ToolStripMenuItem.Checked = True Then
            取得したTLの内新規のもののみ表示ToolStripMenuItem.Checked = False
            configdata(22) = 0
        Else
            取得したTLの内新規のもののみ表示ToolStripMenuItem.Checked = True
            configdata(22) = 1
        End If
    End Sub

    Private Sub 前回終了時点のテキストを開くToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 前回終了時点のテキストを開くToolStripMenuItem.Click
        System.Diagnostics.Process.Start(My.Application.Info.DirectoryPath & "\data\backup1.txt")
    End Sub

    Private Sub ドラッグアンドドロップ前の内容を開くToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ドラッグアンドドロップ前の内容を開くToolStripMenuItem.Click
        System.Diagnostics.Process.Start(My.Application.Info.DirectoryPath & "\data\backup2.txt")
    End Sub

    Private Sub フレーズ挿入ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles フレーズ挿入ToolStripMenuItem.Click
        Form2Hiraku()
    End Sub

    Private Sub テンプレート挿入ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles テンプレート挿入ToolStripMenuItem.Click
        Form3Hiraku()
    End Sub

    ''' <summary>
    ''' labelname works from labelrenewal, so the value is set before each call, just as f2 and f3
    ''' do.
    ''' </summary>
    Private Sub テンプレフレーズの内容を更新ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles テンプレフレーズの内容を更新ToolStripMenuItem.Click
        labelrenewal = 1
        labelname()
        labelrenewal = 2
        labelname()
    End Sub


    ''' <summary>
    ''' configdata(24) toggles between 0 and 1; the image and caption describe what the next click
    ''' does.
    ''' </summary>
    Private Sub ToolStripButton26_Click(sender As Object, e As EventArgs) Handles ToolStripButton26.Click
        If configdata(24) = 0 Then
            ToolStripButton26.Image = My.Resources.wtt29
            ToolStripButton26.Text = "クリック：挿入しても改行しません"
            configdata(24) = 1
        Else
            ToolStripButton26.Image = My.Resources.wtt29b
            ToolStripButton26.Text = "クリック：挿入して改行します"
            configdata(24) = 0
        End If
    End Sub

#End Region


    ''' <summary>
    ''' Size is saved only in the Normal state, so maximized or minimized dimensions never overwrite
    ''' the stored values. A failed assignment is ignored.
    ''' </summary>
    Private Sub Form1_SizeChanged(sender As Object, e As EventArgs) Handles Me.SizeChanged
        If Me.WindowState = FormWindowState.Normal Then
            Try
                configdata(4) = Me.Width
                configdata(5) = Me.Height
            Catch ex As Exception
            End Try
        End If
    End Sub

End Class
