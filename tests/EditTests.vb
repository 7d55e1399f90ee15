Imports System.Diagnostics
Imports System.Text.RegularExpressions

''' <summary>
''' Works the main window through keys, toolbar buttons and menu items; each test begins with
''' Ui.Fresh and makes its UI calls and most assertions inside Ui.Run.
''' </summary>
Public Class EditTests

    <Fact>
    Public Sub SearchFindsNextAndPreviousWrapsAndCounts()
        Ui.Fresh()
        Ui.Run(Sub()
                   Main.TextBox1.Text = "abc ABC abc"
                   Main.ToolStripTextBox1.Text = "abc"
                   Ui.Key(Main.ToolStripTextBox1.TextBox, Keys.Enter)
                   Assert.Equal(0, Main.TextBox1.SelectionStart)
                   ' The count of 3 takes in "ABC", so this search ignores case; the matches start
                   ' at 0, 4 and 8, and Enter selects the first.
                   Assert.Equal("3件一致", Main.ToolStripLabel5.Text)
                   Main.ToolStripButton16.PerformClick()
                   Assert.Equal(4, Main.TextBox1.SelectionStart)
                   ' ToolStripButton16 goes forward: 4, then 8, then wraps past the end back to 0.
                   Main.ToolStripButton16.PerformClick()
                   Main.ToolStripButton16.PerformClick()
                   Assert.Equal(0, Main.TextBox1.SelectionStart)
                   ' ToolStripButton17 goes backward, wrapping from 0 to the last match at 8 and
                   ' selecting all three characters.
                   Main.ToolStripButton17.PerformClick()
                   Assert.Equal(8, Main.TextBox1.SelectionStart)
                   Assert.Equal(3, Main.TextBox1.SelectionLength)
                   ' After ToolStripButton15 only the two lower-case matches are counted, so case
                   ' now matters.
                   Main.ToolStripButton15.PerformClick()
                   Main.ToolStripButton16.PerformClick()
                   Assert.Equal("2件一致", Main.ToolStripLabel5.Text)
                   Main.TextBox1.Text = "abc abc"
                   Main.TextBox1.Select(4, 0)
                   Main.ToolStripButton16.PerformClick()
                   ' Deleting the found second match leaves "abc " with the caret at 4, behind the
                   ' only match left, so the next search has to wrap to 0.
                   Main.TextBox1.SelectedText = ""
                   Main.ToolStripButton16.PerformClick()
                   Assert.Equal(0, Main.TextBox1.SelectionStart)
                   Main.ToolStripTextBox1.Text = "xyz"
                   Main.ToolStripButton16.PerformClick()
                   Assert.Equal("検索文字列は見つかりませんでした。", Ui.Messages.Last())
                   Main.ToolStripTextBox1.Text = ""
                   ' An empty search box gives its own message instead of a search.
                   Main.ToolStripButton17.PerformClick()
                   Assert.Equal("検索する文字が入力されていません。", Ui.Messages.Last())
                   Ui.FocusEditor()
                   Ui.Key(Main.TextBox1, Keys.Control Or Keys.F)
                   ' Ctrl+F in the editor is expected to move focus to the search box; the test
                   ' waits for that before asserting it.
                   Ui.WaitFor(Function() Main.ToolStripTextBox1.Focused)
                   Assert.True(Main.ToolStripTextBox1.Focused)
               End Sub)
    End Sub

    <Fact>
    Public Sub MarkerJumpsAndIsCounted()
        Ui.Fresh()
        Ui.Run(Sub()
                   Main.TextBox1.Text = "a■b■c"
                   Main.TextBox1.Select(0, 0)
                   ' The markers sit at 1 and 3: F8 moves the caret onto the next marker after it
                   ' and F7 onto the one before, each landing on the marker's own index.
                   Ui.Key(Main.TextBox1, Keys.F8)
                   Assert.Equal(1, Main.TextBox1.SelectionStart)
                   Ui.Key(Main.TextBox1, Keys.F8)
                   Assert.Equal(3, Main.TextBox1.SelectionStart)
                   Ui.Key(Main.TextBox1, Keys.F7)
                   Assert.Equal(1, Main.TextBox1.SelectionStart)
                   ' Label3 reports both markers as ■x2 in red 248, 0, 0 once its update has run.
                   Ui.WaitFor(Function() Main.Label3.Text = "■x2")
                   Assert.Equal(Color.FromArgb(248, 0, 0), Main.Label3.ForeColor)
               End Sub)
    End Sub

    <Fact>
    Public Sub CopyAllCopiesAndChecksTheMarker()
        Ui.Fresh()
        Ui.Run(Sub()
                   ' F10 on an empty editor is met with a message.
                   Ui.Key(Main.TextBox1, Keys.F10)
                   Assert.Equal("まだ何も入力されていません！", Ui.Messages.Last())
                   Main.TextBox1.Text = "残り■"
                   ' The copy still happens with a marker left in the text, but the message warns
                   ' about the remaining ■.
                   Main.ToolStripButton3.PerformClick()
                   Assert.Equal("残り■", Clipboard.GetText())
                   Assert.Contains("「■」が残ったままです！", Ui.Messages.Last())
                   ' With the input-check item switched off, Button3 copies with only the plain
                   ' confirmation.
                   Main.入力チェックを行うToolStripMenuItem.PerformClick()
                   Main.Button3.PerformClick()
                   Assert.Equal("テキストをクリップボードにコピーしました。", Ui.Messages.Last())
               End Sub)
    End Sub

    <Fact>
    Public Sub UndoAndRedoOverSeveralEdits()
        Ui.Fresh()
        Ui.Run(Sub()
                   ' Each assignment to Text is expected to leave one undo entry: "a", "ab",
                   ' "abc".
                   For Each t As String In {"a", "ab", "abc"}
                       Main.TextBox1.Text = t
                   Next
                   ' Ctrl+Z and ToolStripButton20 both undo, two steps back to "a".
                   Ui.Key(Main.TextBox1, Keys.Control Or Keys.Z)
                   Main.ToolStripButton20.PerformClick()
                   Assert.Equal("a", Main.TextBox1.Text)
                   ' Ctrl+Y and ToolStripButton21 redo; three redos from "a" stop at the newest
                   ' entry, "abc", instead of going past it.
                   Ui.Key(Main.TextBox1, Keys.Control Or Keys.Y)
                   Main.ToolStripButton21.PerformClick()
                   Main.ToolStripButton21.PerformClick()
                   Assert.Equal("abc", Main.TextBox1.Text)
                   ' Undoing to "ab" and then making a new edit, "abX", drops the redo entry for
                   ' "abc": redo leaves "abX" and one undo returns to "ab".
                   Main.戻るToolStripMenuItem1.PerformClick()
                   Main.TextBox1.Text = "abX"
                   Main.進むToolStripMenuItem.PerformClick()
                   Assert.Equal("abX", Main.TextBox1.Text)
                   Main.ToolStripButton20.PerformClick()
                   Assert.Equal("ab", Main.TextBox1.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub TextSizeStopsAt8And72AndWrapSwitches()
        Ui.Fresh()
        Ui.Run(Sub()
                   ' ToolStripButton6 and Ctrl+L each enlarge the font by 2 points here, to 14 and
                   ' then 16.
                   Main.ToolStripButton6.PerformClick()
                   Assert.Equal(14.0F, Main.TextBox1.Font.Size)
                   Ui.Key(Main.TextBox1, Keys.Control Or Keys.L)
                   Assert.Equal(16.0F, Main.TextBox1.Font.Size)
                   ' From combo index 15 one enlargement ends at 72, the upper stop; from index 0
                   ' ToolStripButton7 and Ctrl+K together end at 8, the lower stop.
                   Main.ToolStripComboBox1.SelectedIndex = 15
                   Main.ToolStripButton6.PerformClick()
                   Assert.Equal(72.0F, Main.TextBox1.Font.Size)
                   Main.ToolStripComboBox1.SelectedIndex = 0
                   Main.ToolStripButton7.PerformClick()
                   Ui.Key(Main.TextBox1, Keys.Control Or Keys.K)
                   Assert.Equal(8.0F, Main.TextBox1.Font.Size)
                   ' The wrap menu item flips WordWrap on each click.
                   Main.テキストを右端で折り返すToolStripMenuItem.PerformClick()
                   Assert.True(Main.TextBox1.WordWrap)
                   Main.テキストを右端で折り返すToolStripMenuItem.PerformClick()
                   Assert.False(Main.TextBox1.WordWrap)
               End Sub)
    End Sub

    <Fact>
    Public Sub StatusBarAndRulersFollowTheCaret()
        Ui.Fresh()
        Ui.Run(Sub()
                   Ui.FocusEditor()
                   Main.TextBox1.Text = "ab" & vbCrLf & "あいう"
                   Main.TextBox1.Select(6, 0)
                   Ui.WaitFor(Function() Main.ToolStripLabel2.Text = "行:2 列:2")
                   Assert.Equal("行:2 列:2", Main.ToolStripLabel2.Text)
                   ' The text has 7 characters, CR and LF counting as two, and 10 Shift_JIS bytes:
                   ' a, b, CR and LF one byte each and あいう two each.
                   Assert.Equal("7文字（10byte）", Main.ToolStripLabel4.Text)
                   Assert.StartsWith("【*更新】", Main.Text)
                   ' The gutter's first row is the line number padded to three characters.
                   Assert.Equal("  1", Main.ScTextBox1.Lines(0))
                   Assert.Matches("^X:[1-9]\d* Y:[1-9]\d*$", Main.ToolStripLabel3.Text)
                   Assert.StartsWith(" ", Main.TextBox3.Lines(0))
                   Assert.Contains("....l....|", Main.TextBox3.Text)
                   Main.TextBox1.Select(4, 2)
                   Main.ToolStripLabel1.PerformClick()
                   Ui.WaitFor(Function() Main.ToolStripLabel4.Text = "2文字（6byte）")
                   Assert.Equal("2文字（6byte）", Main.ToolStripLabel4.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub LineNumbersAndCaretFollowScrolling()
        Ui.Fresh()
        Ui.Run(Sub()
                   Ui.FocusEditor()
                   Main.TextBox1.Text = String.Join(vbCrLf, Enumerable.Range(1, 100))
                   Dim lineHeight As Integer = Main.TextBox1.GetPositionFromCharIndex(Main.TextBox1.GetFirstCharIndexFromLine(1)).Y - Main.TextBox1.GetPositionFromCharIndex(0).Y
                   ' ToolStripLabel3 reads "X:n Y:n"; the number after the last colon is the
                   ' caret's Y.
                   Dim caretY As Func(Of Integer) = Function() CInt(Main.ToolStripLabel3.Text.Split(":"c).Last())
                   ' The gutter row nearest the caret's line, to within half a line.
                   Dim besideCaret As Func(Of String) = Function() Main.ScTextBox1.Lines((caretY() + lineHeight \ 2) \ lineHeight).Trim()
                   ' F12 goes to the end; once the gutter's first row no longer shows 1, the view
                   ' has scrolled.
                   Ui.Key(Main.TextBox1, Keys.F12)
                   Ui.WaitFor(Function() Main.ScTextBox1.Text <> "" AndAlso Main.ScTextBox1.Lines(0).Trim() <> "1")
                   ' The caret's Y must lie inside the client area, at least one font height above
                   ' its bottom edge.
                   Assert.InRange(caretY(), 0, Main.TextBox1.ClientSize.Height - Main.TextBox1.Font.Height)
                   ' With lineHeight 15 and caret Y 37, (37 + 7) \ 15 = 2 picks the third gutter
                   ' row.
                   Assert.Equal("100", besideCaret())
                   Ui.Key(Main.TextBox1, Keys.F6)
                   Ui.WaitFor(Function() Main.ScTextBox1.Lines(0).Trim() = "1")
                   Assert.Equal("  1", Main.ScTextBox1.Lines(0))
                   Main.TextBox1.Select(Main.TextBox1.Text.IndexOf("60"), 0)
                   Main.TextBox1.ScrollToCaret()
                   Ui.WaitFor(Function() besideCaret() = "60")
                   Assert.Equal("60", besideCaret())
               End Sub)
    End Sub

    <Fact>
    Public Sub EnterTypesCrLfInTheEditorAndTheTemplateBox()
        Ui.Fresh()
        Ui.Run(Sub()
                   Ui.FocusEditor()
                   ' xdotool types real keys into the focused editor, so Return is expected to
                   ' give CRLF; the text arrives later, hence the wait for its last characters.
                   Process.Start("xdotool", "key a b Return c d").WaitForExit()
                   Ui.WaitFor(Function() Main.TextBox1.Text.EndsWith("cd"))
                   Assert.Equal("ab" & vbCrLf & "cd", Main.TextBox1.Text)
                   ' Removing all line breaks joins the two lines into "abcd".
                   Main.改行を全て解除するToolStripMenuItem.PerformClick()
                   Assert.Equal("abcd", Main.TextBox1.Text)
                   Dim templates As Syvebex.Form3 = Syvebex.My.MyProject.Forms.Form3
                   ' F3 is pressed before Form3's box is focused, and Return typed there must give
                   ' CRLF too.
                   Ui.Key(Main.TextBox1, Keys.F3)
                   templates.TextBox1.Focus()
                   Process.Start("xdotool", "key x Return y").WaitForExit()
                   Ui.WaitFor(Function() templates.TextBox1.Text.EndsWith("y"))
                   Assert.Equal("x" & vbCrLf & "y", templates.TextBox1.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub ALongScrolledSelectionIsClearedByEscTheClearButtonAndNew()
        Dim path As String = TempFolder() & "/long.txt"
        File.WriteAllText(path, String.Join(vbCrLf, Enumerable.Range(1, 100)), Sjis)
        Ui.Fresh()
        Ui.Run(Sub()
                   Ui.FocusEditor()
                   ' Each of Esc, ToolStripButton5 and F9 gets a fresh load of the 100-line file,
                   ' scrolled to the end and fully selected, and must leave the editor empty.
                   For Each clear As Action In {Sub() Ui.Key(Main.TextBox1, Keys.Escape), Sub() Main.ToolStripButton5.PerformClick(), Sub() Ui.Key(Main.TextBox1, Keys.F9)}
                       Main.OpenFileToHistory(path)
                       Ui.Key(Main.TextBox1, Keys.F12)
                       Ui.WaitFor(Function() Main.ScTextBox1.Text <> "" AndAlso Main.ScTextBox1.Lines(0).Trim() <> "1")
                       Ui.Key(Main.TextBox1, Keys.Control Or Keys.A)
                       clear()
                       Assert.Equal("", Main.TextBox1.Text)
                   Next
               End Sub)
    End Sub

    <Fact>
    Public Sub KeysMoveTheCaretAndClear()
        Ui.Fresh()
        Ui.Run(Sub()
                   Main.TextBox1.Text = "ab" & vbCrLf & "cd" & vbCrLf & "ef"
                   Main.TextBox1.Select(0, 0)
                   ' In "ab" CRLF "cd" CRLF "ef", Ctrl+Down goes to a line's end: from 0 to 2,
                   ' then from that end to the next line's end at 6; Ctrl+Up returns to 2.
                   Ui.Key(Main.TextBox1, Keys.Control Or Keys.Down)
                   Assert.Equal(2, Main.TextBox1.SelectionStart)
                   Ui.Key(Main.TextBox1, Keys.Control Or Keys.Down)
                   Assert.Equal(6, Main.TextBox1.SelectionStart)
                   Ui.Key(Main.TextBox1, Keys.Control Or Keys.Up)
                   Assert.Equal(2, Main.TextBox1.SelectionStart)
                   Main.TextBox1.Select(9, 0)
                   ' Inside the last line, at 9, Ctrl+Left is expected to leave the caret where it
                   ' is.
                   Ui.Key(Main.TextBox1, Keys.Control Or Keys.Left)
                   Assert.Equal(9, Main.TextBox1.SelectionStart)
                   ' F6 goes to 0 and F12 to 10, the text length; F11 at the end does not move it.
                   Ui.Key(Main.TextBox1, Keys.F6)
                   Assert.Equal(0, Main.TextBox1.SelectionStart)
                   Ui.Key(Main.TextBox1, Keys.F12)
                   Assert.Equal(10, Main.TextBox1.SelectionStart)
                   Ui.Key(Main.TextBox1, Keys.F11)
                   Assert.Equal(10, Main.TextBox1.SelectionStart)
                   Ui.Key(Main.TextBox1, Keys.Control Or Keys.A)
                   Assert.Equal(Main.TextBox1.Text, Main.TextBox1.SelectedText)
                   ' Escape with everything selected clears the editor.
                   Ui.Key(Main.TextBox1, Keys.Escape)
                   Assert.Equal("", Main.TextBox1.Text)
                   Main.ToolStripTextBox1.Focus()
                   ' F1 sent while the search box has focus brings focus back to the editor.
                   Ui.Key(Main.TextBox1, Keys.F1)
                   Ui.WaitFor(Function() Main.TextBox1.Focused)
                   Assert.True(Main.TextBox1.Focused)
               End Sub)
    End Sub

    ''' <summary>
    ''' Sets the text, clicks one transform item with nothing selected, and returns the editor's
    ''' text afterwards.
    ''' </summary>
    Private Function Transformed(ByVal text As String, ByVal item As ToolStripMenuItem) As String
        Dim result As String = Nothing
        Ui.Run(Sub()
                   Main.TextBox1.Text = text
                   item.PerformClick()
                   result = Main.TextBox1.Text
               End Sub)
        Return result
    End Function

    <Fact>
    Public Sub TransformsChangeTheWholeTextOrTheSelection()
        Ui.Fresh()
        Assert.Equal("ABC" & vbCrLf & "D", Transformed("abc" & vbCrLf & "d", Main.大文字に変換ToolStripMenuItem))
        Assert.Equal("abc", Transformed("ABC", Main.小文字に変換ToolStripMenuItem))
        Assert.Equal("ａｂ１（）", Transformed("ab1()", Main.半角英数字全角英数字ToolStripMenuItem))
        Assert.Equal("ab1()", Transformed("ａｂ１（）", Main.全角英数字半角英数字ToolStripMenuItem))
        ' Four CRLFs become two: each pair of CRLFs is replaced by one.
        Assert.Equal("a" & vbCrLf & vbCrLf & "b", Transformed("a" & vbCrLf & vbCrLf & vbCrLf & vbCrLf & "b", Main.行間を詰める改行文字x2改行文字x1に置換ToolStripMenuItem))
        ' One CRLF becomes two.
        Assert.Equal("a" & vbCrLf & vbCrLf & "b", Transformed("a" & vbCrLf & "b", Main.行間を広げる改行文字x1改行文字x2へ置換ToolStripMenuItem))
        ' Any run of CRLFs, here three, becomes one.
        Assert.Equal("a" & vbCrLf & "b", Transformed("a" & vbCrLf & vbCrLf & vbCrLf & "b", Main.行間を完全に詰めるToolStripMenuItem))
        ' A lone LF and a lone CR each become CRLF.
        Assert.Equal("a" & vbCrLf & "b" & vbCrLf & "c", Transformed("a" & vbLf & "b" & vbCr & "c", Main.ToolStripMenuItem3))
        Assert.Equal("ab", Transformed("a" & vbCrLf & "b", Main.改行を全て解除するToolStripMenuItem))
        ' 130 single-byte characters break after 128, leaving "xx" on the second line.
        Assert.Equal(New String("x"c, 128) & vbCrLf & "xx", Transformed(New String("x"c, 130), Main.バイト毎に改行ToolStripMenuItem))
        ' This item breaks 129 あ after 128 characters, although 128 あ are 256 Shift_JIS bytes.
        Assert.Equal(New String("あ"c, 128) & vbCrLf & "あ", Transformed(New String("あ"c, 129), Main.バイト毎に改行ToolStripMenuItem1))
        Dim result As String = Nothing
        Ui.Run(Sub()
                   Main.TextBox1.Text = "abc def"
                   ' With "def" selected, only the selection is changed.
                   Main.TextBox1.Select(4, 3)
                   Main.大文字に変換ToolStripMenuItem.PerformClick()
                   result = Main.TextBox1.Text
               End Sub)
        Assert.Equal("abc DEF", result)
    End Sub

    <Fact>
    Public Sub Form11DeletesInItsThreeModes()
        Ui.Fresh()
        Dim results As New List(Of String)
        For mode As Integer = 0 To 2
            Dim radio As Integer = mode
            Ui.Run(Sub()
                       ' Each round stores the mode, 0 to 2, and byte 3 under FORM11 in
                       ' config1.ini before the dialog opens; the count in the dialog is then set
                       ' to 1.
                       Main.PutIni("FORM11", "radio", radio.ToString, Dir & "\data\config1.ini")
                       Main.PutIni("FORM11", "byte", "3", Dir & "\data\config1.ini")
                       Main.TextBox1.Text = "あいうえ" & vbCrLf & "abcd" & vbCrLf & "abc"
                       Ui.OnDialog("Form11", Sub(f)
                                                 CType(f, Syvebex.Form11).NumericUpDown1.Value = 1
                                                 CType(f, Syvebex.Form11).Button1.PerformClick()
                                             End Sub)
                       Main.行先頭からバイト削除ToolStripMenuItem.PerformClick()
                       results.Add(Main.TextBox1.Text)
                   End Sub)
        Next
        ' Mode 0 drops one character from each line's start and mode 1 one from its end. Mode 2
        ' drops the character after byte 3: い reaches byte 4, so う goes; "abcd" loses d; "abc"
        ' ends at byte 3 with nothing after it, so it stays.
        Assert.Equal({"いうえ" & vbCrLf & "bcd" & vbCrLf & "bc", "あいう" & vbCrLf & "abc" & vbCrLf & "ab", "あいえ" & vbCrLf & "abc" & vbCrLf & "abc"}, results)
    End Sub

    <Fact>
    Public Sub ScreenColoursCycleAndAreKept()
        Ui.Fresh()
        Ui.Run(Sub()
                   Dim window As Syvebex.Form1 = Main
                   ' Ctrl+B gives a black background, then ToolStripButton22 steps on to light
                   ' grey text and then the system window colour; the third press leaves the state
                   ' saved as screenColor=1.
                   Ui.Key(window.TextBox1, Keys.Control Or Keys.B)
                   Assert.Equal(Color.Black.ToArgb(), window.TextBox1.BackColor.ToArgb())
                   window.ToolStripButton22.PerformClick()
                   Assert.Equal(Color.FromArgb(224, 224, 224), window.TextBox1.ForeColor)
                   window.ToolStripButton22.PerformClick()
                   Assert.Equal(SystemColors.Window.ToArgb(), window.TextBox1.BackColor.ToArgb())
                   window.ToolStripButton22.PerformClick()
                   ' Closing the window inside Ui.Run writes the settings to config1.ini, which
                   ' the check below reads.
                   window.Close()
               End Sub)
        Assert.Contains("screenColor=1", File.ReadAllText(Dir & "/data/config1.ini", Sjis))
    End Sub

    <Fact>
    Public Sub OptionsSwitchTheirChecksAndAreKept()
        Ui.Fresh()
        Ui.Run(Sub()
                   Dim window As Syvebex.Form1 = Main
                   ' The front-display item sets TopMost; ToolStripButton34 clears its check and
                   ' Ctrl+Q sets it again.
                   window.メインウィンドウを前面表示ToolStripMenuItem.PerformClick()
                   Assert.True(window.TopMost)
                   window.ToolStripButton34.PerformClick()
                   Assert.False(window.メインウィンドウを前面表示ToolStripMenuItem.Checked)
                   Ui.Key(window.TextBox1, Keys.Control Or Keys.Q)
                   Assert.True(window.メインウィンドウを前面表示ToolStripMenuItem.Checked)
                   ' These four options start checked, and one click unchecks each.
                   For Each item In {window.サブウィンドウを全面表示ToolStripMenuItem, window.挿入後メインフォームにフォーカスを移すToolStripMenuItem, window.クリップボード経由で挿入ToolStripMenuItem, window.入力チェックを行うToolStripMenuItem}
                       Assert.True(item.Checked)
                       item.PerformClick()
                       Assert.False(item.Checked)
                   Next
                   window.ToolStripButton26.PerformClick()
                   ' The business-mode item hides ToolStripButton27 and the RSS item; a second
                   ' click makes ToolStripButton28 available and a third leaves the mode on.
                   window.ビジネスモードToolStripMenuItem.PerformClick()
                   Assert.False(window.ToolStripButton27.Available)
                   Assert.False(window.RSSを追加削除するToolStripMenuItem.Available)
                   window.ビジネスモードToolStripMenuItem.PerformClick()
                   Assert.True(window.ToolStripButton28.Available)
                   window.ビジネスモードToolStripMenuItem.PerformClick()
                   window.Close()
               End Sub)
        Dim ini As String = File.ReadAllText(Dir & "/data/config1.ini", Sjis)
        ' The saved values match the final state: front display on after Ctrl+Q, the four options
        ' off, business mode on after three clicks.
        For Each kept In {"mainFrontDisplay=1", "frontDisplay=0", "focus=0", "clipboard=0", "textCheck=0", "InsertAndBR=1", "forBusiness=1"}
            Assert.Contains(kept, ini)
        Next
    End Sub

    <Fact>
    Public Sub DrawerKeepsTheSelectionNewestFirst()
        Ui.Fresh()
        Ui.Run(Sub()
                   Main.TextBox1.Text = "一つ目 二つ目"
                   Ui.Key(Main.TextBox1, Keys.Control Or Keys.I)
                   Assert.StartsWith("保存したいテキストが選択されていません。", Ui.Messages.Last())
                   Main.TextBox1.Select(0, 3)
                   Ui.Key(Main.TextBox1, Keys.Control Or Keys.I)
                   Main.TextBox1.Select(4, 3)
                   Main.どこかに保存ToolStripMenuItem.PerformClick()
               End Sub)
        Dim drawer As String = File.ReadAllText(Dir & "/text/dokoka.txt", Sjis)
        ' Entries are written newest first, each as a parenthesized header line, the text and a
        ' blank line, all ending in CRLF.
        Assert.Matches("^\(.+\)\r\n二つ目\r\n\r\n\(.+\)\r\n一つ目\r\n\r\n$", drawer)
        Ui.Run(Sub()
                   ' Ui.Answer is set first, since clearing asks for confirmation and Yes is what
                   ' empties the file.
                   Ui.Answer = DialogResult.Yes
                   Main.引き出しをクリアするToolStripMenuItem.PerformClick()
               End Sub)
        Assert.Equal("", File.ReadAllText(Dir & "/text/dokoka.txt"))
    End Sub

    <Fact>
    Public Sub ToolbarBoxesKeepTheirWidthAndATypedQuickPhraseGoesIn()
        Ui.Fresh()
        Ui.Run(Sub()
                   ' Both toolbar boxes are expected at width 100.
                   Assert.Equal({100, 100}, {Main.ToolStripTextBox1.Width, Main.ToolStripTextBox2.Width})
                   Ui.FocusEditor()
                   ' xdotool clicks into the second toolbar box by its window handle and types
                   ' xyz; Ctrl+Enter then puts that box's whole text at the start of the empty
                   ' editor.
                   Process.Start("xdotool", "mousemove --window " & Main.ToolStripTextBox2.TextBox.Handle.ToString() & " 50 5 click 1 key x y z").WaitForExit()
                   Ui.WaitFor(Function() Main.ToolStripTextBox2.Text.Contains("xyz"))
                   Main.TextBox1.Text = ""
                   Ui.Key(Main.TextBox1, Keys.Control Or Keys.Enter)
                   Assert.Contains("xyz", Main.TextBox1.Text)
                   Assert.StartsWith(Main.ToolStripTextBox2.Text, Main.TextBox1.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub DateQuickPhraseAndLastTemplateGoInAtTheCaret()
        Ui.Fresh()
        Ui.Run(Sub()
                   Main.TextBox1.Text = "[]"
                   Main.TextBox1.Select(1, 0)
                   Ui.Key(Main.TextBox1, Keys.Control Or Keys.Space)
                   ' Ctrl+Space puts the date and time, as yyyy/MM/dd and H:mm:ss, at the caret
                   ' between the brackets.
                   Assert.Matches("^\[\d{4}/\d{2}/\d{2} \d{1,2}:\d{2}:\d{2}\]$", Main.TextBox1.Text)
                   Dim inserted As String = Main.TextBox1.Text
                   Main.TextBox1.Text = "[]"
                   Main.TextBox1.Select(1, 0)
                   ' Ctrl+Alt+Enter is expected to put in the same text again at the caret.
                   Ui.Key(Main.TextBox1, Keys.Control Or Keys.Alt Or Keys.Enter)
                   Assert.Equal(inserted, Main.TextBox1.Text)
                   Main.TextBox1.Select(1, 0)
                   Ui.Key(Main.TextBox1, Keys.Control Or Keys.Enter)
                   ' Ctrl+Enter puts in text beginning with <BR> right after "[".
                   Assert.StartsWith("[<BR>", Main.TextBox1.Text)
               End Sub)
    End Sub

    Private Sub CopyInAnotherProgram(ByVal text As String)
        ' xsel, run from a separate shell, takes the clipboard as another program would; the text
        ' sits in single quotes, so it must contain none.
        Process.Start(New ProcessStartInfo("sh", "-c ""printf %s '" & text & "' | xsel -b -i""") With {.UseShellExecute = False}).WaitForExit()
    End Sub

    <Fact>
    Public Sub RonbunouModePastesWhatOtherProgramsCopy()
        Ui.Fresh()
        Ui.Run(Sub()
                   Clipboard.SetText("前から")
                   Ui.Key(Main.TextBox1, Keys.Control Or Keys.R)
                   ' Ctrl+R turns the mode on and leaves the clipboard with no text.
                   Assert.False(Clipboard.ContainsText())
                   Main.TextBox1.Text = "本文"
                   Main.TextBox1.Select(2, 0)
                   Ui.Key(Main.TextBox1, Keys.F10)
                   ' F10 copies the program's own text; the editor must still read 本文 after the
                   ' wait, so its own copy is not pasted back.
                   Ui.WaitFor(Function() Main.TextBox1.Text <> "本文")
                   Assert.Equal("本文", Main.TextBox1.Text)
               End Sub)
        CopyInAnotherProgram("外から")
        Ui.Run(Sub()
                   Ui.WaitFor(Function() Main.TextBox1.Text <> "本文")
                   ' A copy from another program goes in at the caret, followed by CRLF.
                   Assert.Equal("本文外から" & vbCrLf, Main.TextBox1.Text)
                   Main.ToolStripButton18.PerformClick()
               End Sub)
        CopyInAnotherProgram("オフ")
        Ui.Run(Sub()
                   ' A condition that never holds makes WaitFor spend its whole wait, leaving time
                   ' for a paste that must not come once ToolStripButton18 is pressed.
                   Ui.WaitFor(Function() False)
                   Assert.Equal("本文外から" & vbCrLf, Main.TextBox1.Text)
                   Main.ToolStripButton5.PerformClick()
                   Assert.Equal("", Main.TextBox1.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub RestrictedItemsStayLocked()
        Ui.Fresh()
        Ui.Run(Sub()
                   For Each item In {Main.バージョン情報ToolStripMenuItem, Main.マニュアルを見る作者サイトへToolStripMenuItem, Main.他のツールを見るToolStripMenuItem, Main.ゲームで遊ぶToolStripMenuItem}
                       item.PerformClick()
                       ' Each restricted item only shows the same message.
                       Assert.Equal("この機能は制限されています。", Ui.Messages.Last())
                   Next
               End Sub)
    End Sub

    <Fact>
    Public Sub TwitterTokensAreClearedOnYesOnly()
        Ui.Fresh("tokensAccessToken=abc" & vbCrLf & "tokensAccessTokenSecret=def")
        Ui.Run(Sub()
                   ' Ui.Fresh put both tokens in the settings; No keeps them, while Yes sets
                   ' configdata(16) and configdata(17) to NOTHING.
                   Ui.Answer = DialogResult.No
                   Main.Twitterの連携を解除するToolStripMenuItem.PerformClick()
                   Assert.Equal("abc", Main.configdata(16))
                   Ui.Answer = DialogResult.Yes
                   Main.Twitterの連携を解除するToolStripMenuItem.PerformClick()
                   Assert.Equal({"NOTHING", "NOTHING"}, {Main.configdata(16), Main.configdata(17)})
               End Sub)
    End Sub

End Class
