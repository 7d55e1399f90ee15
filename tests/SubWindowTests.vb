Imports System.Diagnostics

''' <summary>
''' Drives the Form2 phrase window, the Form3 template window, the Form5 colour window and the Form7
''' replace window through their default instances. Each test first calls Ui.Fresh, which blanks the
''' config and text files, and a setup action can then write the phrase or template files the test
''' needs. Most steps run inside Ui.Run on the UI thread: they press keys with Ui.Key, click buttons
''' and raise grid events with Ui.Raise, then check the editor text, the grids, the clipboard, the
''' message boxes Ui records and the sections written to config1.ini. A few tests start Syvebex.exe
''' under mono and read its windows with xdotool.
''' </summary>
Public Class SubWindowTests

    ''' <summary>
    ''' Read inside Ui.Run because the default instances belong to the UI thread, like Ui.Main.
    ''' </summary>
    Private ReadOnly Property Phrases As Syvebex.Form2
        Get
            Dim window As Syvebex.Form2 = Nothing
            Ui.Run(Sub() window = Syvebex.My.MyProject.Forms.Form2)
            Return window
        End Get
    End Property

    ''' <summary>
    ''' Same as Phrases, for the Form3 window.
    ''' </summary>
    Private ReadOnly Property Templates As Syvebex.Form3
        Get
            Dim window As Syvebex.Form3 = Nothing
            Ui.Run(Sub() window = Syvebex.My.MyProject.Forms.Form3)
            Return window
        End Get
    End Property

    ''' <summary>
    ''' The first file has a 【】 heading line, a line split by ◆ and a plain line, which the phrase
    ''' grid shows as three rows; the second file holds one phrase for the second tab.
    ''' </summary>
    Private Sub WritePhrases()
        File.WriteAllText(Dir & "/text/phrase1.txt", "【挨拶】" & vbCrLf & "こんにちは◆昼" & vbCrLf & "さようなら", Sjis)
        File.WriteAllText(Dir & "/text/phrase2.txt", "二枚目", Sjis)
    End Sub

    <Fact>
    Public Sub PhraseWindowListsAndInsertsThroughTheClipboard()
        ' WritePhrases runs after Fresh has blanked the text files, so its content survives.
        Ui.Fresh(, AddressOf WritePhrases)
        Ui.Run(Sub()
                   ' Puts text on the clipboard first, so the test can check that insertion
                   ' through the clipboard leaves this text there.
                   Clipboard.SetText("元から")
                   Main.TextBox1.Text = "[]"
                   ' The caret sits between the brackets, so the result shows exactly where the
                   ' phrase went in.
                   Main.TextBox1.Select(1, 0)
                   ' Ui.Key tries menu shortcuts before KeyDown, and F2 in the editor opens the
                   ' phrase window.
                   Ui.Key(Main.TextBox1, Keys.F2)
                   Dim grid As DataGridView = Phrases.DataGridView1
                   Assert.Equal(3, grid.Rows.Count)
                   ' The heading 【挨拶】 is listed without its brackets on a black row.
                   Assert.Equal("挨拶", grid(0, 0).Value)
                   Assert.Equal(Color.Black, grid.Rows(0).DefaultCellStyle.BackColor)
                   ' The ◆ splits the line into the first and second columns of row 1.
                   Assert.Equal({"こんにちは", "昼"}, {grid(0, 1).Value, grid(1, 1).Value})
                   grid.CurrentCell = grid(0, 1)
                   ' Double-clicking row 1 inserts only the first column's text at the caret.
                   Ui.Raise(grid, "OnCellContentDoubleClick", New DataGridViewCellEventArgs(0, 1))
                   Assert.Equal("[こんにちは]", Main.TextBox1.Text)
                   Assert.Equal("元から", Clipboard.GetText())
                   Assert.Equal("挿入しました：こんにちは", Main.Label1.Text)
                   ' F8 in the grid moves to the second tab, whose grid lists phrase2.txt, and
                   ' Enter there inserts after the first phrase because the caret followed it.
                   Ui.Key(grid, Keys.F8)
                   Assert.Equal(1, Phrases.TabControl1.SelectedIndex)
                   Ui.Key(Phrases.DataGridView2, Keys.Enter)
                   Assert.Equal("[こんにちは二枚目]", Main.TextBox1.Text)
                   File.WriteAllText(Dir & "/text/phrase2.txt", "差し替え", Sjis)
                   ' The file changes on disk, and F5 rereads the tab so the grid shows the new
                   ' text.
                   Ui.Key(Phrases.DataGridView2, Keys.F5)
                   Assert.Equal("差し替え", Phrases.DataGridView2(0, 0).Value)
                   ' F3 from the phrase grid brings up the template window.
                   Ui.Key(Phrases.DataGridView2, Keys.F3)
                   Assert.True(Templates.Visible)
                   ' After F9 the main window's phrase label reads 0, and the window's [FORM2]
                   ' section with its columns20 entry is in config1.ini.
                   Ui.Key(Phrases.DataGridView2, Keys.F9)
                   Assert.Equal("0", Main.phrase.Text)
               End Sub)
        Dim ini As String = File.ReadAllText(Dir & "/data/config1.ini", Sjis)
        Assert.Contains("[FORM2]", ini)
        Assert.Contains("columns20=", ini)
    End Sub

    <Fact>
    Public Sub PhraseGoesInDirectlyWithALineBreakAndFocusReturns()
        ' clipboard=0 puts phrases straight into the text, and InsertAndBR=1 adds a line break
        ' after them; both come from the [MAIN] section that Fresh writes.
        Ui.Fresh("clipboard=0" & vbCrLf & "InsertAndBR=1", AddressOf WritePhrases)
        Ui.Run(Sub()
                   Main.TextBox1.Text = "ab"
                   Main.TextBox1.Select(1, 0)
                   ' ToolStripButton1 opens the phrase window.
                   Main.ToolStripButton1.PerformClick()
                   Phrases.TabControl1.SelectedIndex = 0
                   Phrases.DataGridView1.CurrentCell = Phrases.DataGridView1(0, 2)
                   Ui.Key(Phrases.DataGridView1, Keys.Enter)
                   ' The phrase goes in at the caret after "a", followed by CRLF.
                   Assert.Equal("aさようなら" & vbCrLf & "b", Main.TextBox1.Text)
                   ' Worked: 1 for "a", 5 for さようなら and 2 for CRLF give 8, so the caret stays just
                   ' before "b".
                   Assert.Equal(8, Main.TextBox1.SelectionStart)
                   ' Focus returns only once pending messages are handled, so WaitFor pumps them
                   ' for up to five seconds.
                   Ui.WaitFor(Function() Main.TextBox1.Focused)
                   Assert.True(Main.TextBox1.Focused)
                   Phrases.Close()
                   ' Closing the phrase window keeps the last chosen row, 2, in the main form, and
                   ' reopening it from the menu selects that row again.
                   Assert.Equal(2, Main.selectedCellNoPH)
                   Main.フレーズ挿入ToolStripMenuItem.PerformClick()
                   ' Waited for in the same way as the focus, before asserting.
                   Ui.WaitFor(Function() Phrases.DataGridView1.CurrentCell IsNot Nothing AndAlso Phrases.DataGridView1.CurrentCell.RowIndex = 2)
                   Assert.Equal(2, Phrases.DataGridView1.CurrentCell.RowIndex)
               End Sub)
    End Sub

    ''' <summary>
    ''' Only templates 1 and 3 get content; every other tp file stays empty after Fresh, so its row
    ''' shows a default name such as テンプレ2.
    ''' </summary>
    Private Sub WriteTemplates()
        File.WriteAllText(Dir & "/text/tp1.txt", "【挨拶文】" & vbCrLf & "本文1", Sjis)
        File.WriteAllText(Dir & "/text/tp3.txt", "三", Sjis)
    End Sub

    ''' <summary>
    ''' Reads template n back in Shift_JIS, so tests can check what the window wrote to disk.
    ''' </summary>
    Private Function TemplateFile(ByVal n As Integer) As String
        Return File.ReadAllText(Dir & "/text/tp" & n & ".txt", Sjis)
    End Function

    <Fact>
    Public Sub TemplateWindowListsPreviewsAndInserts()
        Ui.Fresh(, AddressOf WriteTemplates)
        Ui.Run(Sub()
                   Main.TextBox1.Text = "[]"
                   Main.TextBox1.Select(1, 0)
                   ' ToolStripButton2 opens the template window.
                   Main.ToolStripButton2.PerformClick()
                   Dim grid As DataGridView = Templates.DataGridView1
                   ' There are 40 rows because Fresh deletes tp41 to tp50.
                   Assert.Equal(40, grid.Rows.Count)
                   Assert.Equal({"挨拶文", "テンプレ2"}, {grid(0, 0).Value, grid(0, 1).Value})
                   ' An empty template's row is grey, RGB 208,208,208.
                   Assert.Equal(Color.FromArgb(208, 208, 208), grid(0, 1).Style.BackColor)
                   grid.CurrentCell = grid(0, 0)
                   ' Selecting a row previews the whole file, heading included.
                   Assert.Equal("【挨拶文】" & vbCrLf & "本文1", Templates.TextBox1.Text)
                   Ui.Raise(grid, "OnCellContentDoubleClick", New DataGridViewCellEventArgs(0, 0))
                   ' Inserting drops the 【挨拶文】 heading line and puts only the body at the caret.
                   Assert.Equal("[本文1]", Main.TextBox1.Text)
                   grid.CurrentCell = grid(0, 2)
                   ' Enter inserts as well, and 三 lands after 本文1 because the caret followed the
                   ' first insertion.
                   Ui.Key(grid, Keys.Enter)
                   Assert.Equal("[本文1三]", Main.TextBox1.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub TemplatesSwapMoveSaveClearAddAndDelete()
        Ui.Fresh(, AddressOf WriteTemplates)
        Ui.Run(Sub()
                   ' F3 in the editor opens the template window.
                   Ui.Key(Main.TextBox1, Keys.F3)
                   Dim grid As DataGridView = Templates.DataGridView1
                   ' Clicking column 2 on row 0 and then on row 1 swaps the two templates: tp1
                   ' becomes empty and gets the default name テンプレ1, and the greeting moves to tp2.
                   For Each row In {0, 1}
                       grid.CurrentCell = grid(2, row)
                       Ui.Raise(grid, "OnClick", EventArgs.Empty)
                   Next
                   Assert.Equal("", TemplateFile(1))
                   Assert.StartsWith("【挨拶文】", TemplateFile(2))
                   Assert.Equal({"テンプレ1", "挨拶文"}, {grid(0, 0).Value, grid(0, 1).Value})
                   grid.CurrentCell = grid(0, 1)
                   ' Button2 moves the selected template down one row, and the selection follows
                   ' it to row 2; Button3 then moves it back up.
                   Templates.Button2.PerformClick()
                   Assert.Equal({"テンプレ2", "挨拶文"}, {grid(0, 1).Value, grid(0, 2).Value})
                   Assert.Equal(2, grid.CurrentCell.RowIndex)
                   Templates.Button3.PerformClick()
                   Assert.Equal("挨拶文", grid(0, 1).Value)
                   grid.CurrentCell = grid(0, 4)
                   Templates.TextBox1.Text = "【新しい】" & vbCrLf & "中身"
                   ' Button5 saves TextBox1 into the selected row's file, tp5 for row 4, and the
                   ' new heading becomes the row's name.
                   Templates.Button5.PerformClick()
                   Assert.Equal("新しい", grid(0, 4).Value)
                   Assert.Equal("【新しい】" & vbCrLf & "中身", TemplateFile(5))
                   ' Button4 clears only the preview box; tp5 keeps its text, as the later check
                   ' on tp6 shows.
                   Templates.Button4.PerformClick()
                   Assert.Equal("", Templates.TextBox1.Text)
                   grid.CurrentCell = grid(0, 1)
                   ' Adding a row at row 1 shifts every later file up by one: tp2 becomes an empty
                   ' template, the greeting moves to tp3, tp5 moves to tp6, and the count reaches
                   ' 41.
                   Templates.行追加ToolStripMenuItem.PerformClick()
                   Assert.Equal("41", Main.tenpuresuu.Text)
                   Assert.Equal("", TemplateFile(2))
                   Assert.StartsWith("【挨拶文】", TemplateFile(3))
                   Assert.Equal("【新しい】" & vbCrLf & "中身", TemplateFile(6))
                   grid.CurrentCell = grid(0, 1)
                   ' Deleting row 1 shifts the files back, and the count returns to 40.
                   Templates.行削除ToolStripMenuItem.PerformClick()
                   Assert.Equal("40", Main.tenpuresuu.Text)
                   Assert.StartsWith("【挨拶文】", TemplateFile(2))
                   File.WriteAllText(Dir & "/text/tp39.txt", "【三九】", Sjis)
                   ' Deleting row 39, the last of the 40, leaves tp39 with its text.
                   grid.CurrentCell = grid(0, 39)
                   Templates.行削除ToolStripMenuItem.PerformClick()
                   Assert.Equal("【三九】", TemplateFile(39))
                   ' Closing the window writes its [FORM3] section to config1.ini.
                   Templates.Close()
               End Sub)
        Assert.Contains("[FORM3]", File.ReadAllText(Dir & "/data/config1.ini", Sjis))
    End Sub

    <Fact>
    Public Sub ReloadAndEraseAllTemplates()
        ' Both sets of files are written after the reset, so both windows have content.
        Ui.Fresh(, Sub()
                       WritePhrases()
                       WriteTemplates()
                   End Sub)
        Ui.Run(Sub()
                   Main.ToolStripButton1.PerformClick()
                   Main.ToolStripButton2.PerformClick()
                   File.WriteAllText(Dir & "/text/phrase1.txt", "新", Sjis)
                   File.WriteAllText(Dir & "/text/tp2.txt", "【二】", Sjis)
                   ' With both windows open, ToolStripButton4 rereads the files changed on disk
                   ' into both of them; the menu item below does the same for phrases.
                   Main.ToolStripButton4.PerformClick()
                   Assert.Equal("新", Phrases.DataGridView1(0, 0).Value)
                   Assert.Equal("二", Templates.DataGridView1(0, 1).Value)
                   File.WriteAllText(Dir & "/text/phrase1.txt", "再", Sjis)
                   Main.テンプレフレーズの内容を更新ToolStripMenuItem.PerformClick()
                   Assert.Equal("再", Phrases.DataGridView1(0, 0).Value)
                   ' Ui's watcher answers the confirmation box with Yes, so the erase goes ahead:
                   ' the phrase grid empties, templates fall back to default names and the files
                   ' are blanked on disk.
                   Ui.Answer = DialogResult.Yes
                   Main.フレーズテンプレートを全消去ToolStripMenuItem.PerformClick()
                   Assert.Equal(0, Phrases.DataGridView1.Rows.Count)
                   Assert.Equal("テンプレ1", Templates.DataGridView1(0, 0).Value)
               End Sub)
        Assert.Equal("", File.ReadAllText(Dir & "/text/tp1.txt"))
        Assert.Equal("", File.ReadAllText(Dir & "/text/phrase2.txt"))
    End Sub

    <Fact>
    Public Sub ColourWindowClampsComputesAndInserts()
        Ui.Fresh()
        Ui.Run(Sub()
                   Main.TextBox1.Text = ""
                   Main.ToolStripButton11.PerformClick()
                   Dim colours As Syvebex.Form5 = Syvebex.My.MyProject.Forms.Form5
                   ' Button4 sets all three channels to 0, as the later check shows.
                   colours.Button4.PerformClick()
                   colours.txtRed.Text = "300"
                   colours.txtGreen.Text = "16"
                   colours.txtBlue.Text = "1"
                   ' Enter commits the fields: 300 is clamped to 255, the hex and decimal boxes
                   ' are built from the clamped values (255,16,1 gives #FF1001), and Red is saved
                   ' in the settings.
                   Ui.Key(colours.txtRed, Keys.Enter)
                   Assert.Equal("255", colours.txtRed.Text)
                   Assert.Equal("#FF1001", colours.tbColor16.Text)
                   Assert.Equal("255,16,1", colours.tbColor10.Text)
                   Assert.Equal(255, Syvebex.My.MySettings.Default.Red)
                   ' Button6 takes 10 from each channel and stops at 0 (1 becomes 0); Button7 adds
                   ' 10 and stops at 255 (245, 6 and 0 become 255, 16 and 10).
                   colours.Button6.PerformClick()
                   Assert.Equal("245,6,0", colours.tbColor10.Text)
                   colours.Button7.PerformClick()
                   Assert.Equal("255,16,10", colours.tbColor10.Text)
                   ' Button2 inserts the hex form into the empty editor.
                   colours.Button2.PerformClick()
                   Assert.Equal("#FF100A", Main.TextBox1.Text)
                   colours.Button5.PerformClick()
                   ' Only the format of Button5's result is checked: three decimal values.
                   Assert.Matches("^\d{1,3},\d{1,3},\d{1,3}$", colours.tbColor10.Text)
                   colours.Button4.PerformClick()
                   Assert.Equal("0,0,0", colours.tbColor10.Text)
                   colours.txtGreen.Text = "x"
                   ' A non-numeric field shows a message box, which Ui records.
                   Ui.Key(colours.txtGreen, Keys.Enter)
                   Assert.Equal("0～255の整数を入力して下さい", Ui.Messages.Last())
                   ' Button1 closes the window, and its [FORM5] section is written.
                   colours.Button1.PerformClick()
               End Sub)
        Assert.Contains("[FORM5]", File.ReadAllText(Dir & "/data/config1.ini", Sjis))
        ' Without config1.ini, the button shows the missing-INI message and no Form5 stays
        ' visible.
        File.Delete(Dir & "/data/config1.ini")
        Ui.Run(Sub()
                   Main.ToolStripButton11.PerformClick()
                   Assert.False(Application.OpenForms.OfType(Of Syvebex.Form5).Any(Function(f) f.Visible))
               End Sub)
        Assert.StartsWith("INIファイルが既定の場所にありません！", Ui.Messages.Last())
    End Sub

    <Fact>
    Public Sub ReplaceWorksLineByLineInTheFilteredLines()
        Ui.Fresh()
        Ui.Run(Sub()
                   Main.TextBox1.Text = "cat dog" & vbCrLf & "Cat bird" & vbCrLf & "cat fish"
                   Main.TextBox1.Select(0, 3)
                   ' Ctrl+T with "cat" selected opens the replace window with the selection as the
                   ' target.
                   Ui.Key(Main.TextBox1, Keys.Control Or Keys.T)
                   Dim replace As Syvebex.Form7 = Syvebex.My.MyProject.Forms.Form7
                   Assert.Equal("cat", replace.txtTaisho.Text)
                   Main.TextBox1.Select(0, 0)
                   replace.txtChikango.Text = "lion"
                   ' Only lines containing "i" are replaced, so "cat dog" stays; "Cat bird" also
                   ' changes, so the default match ignores case.
                   replace.txtShibori1.Text = "i"
                   replace.Button1.PerformClick()
                   ' Each line is rewritten with a trailing CRLF, so the text gains one at the
                   ' end.
                   Assert.Equal("cat dog" & vbCrLf & "lion bird" & vbCrLf & "lion fish" & vbCrLf, Main.TextBox1.Text)
                   Assert.Equal("2行置換しました。", Ui.Messages.Last())
                   Main.ToolStripButton19.PerformClick()
                   replace = Syvebex.My.MyProject.Forms.Form7
                   replace.txtTaisho.Text = ""
                   replace.Button1.PerformClick()
                   ' An empty target is refused with a message.
                   Assert.Equal("置換対象が入力されていません。", Ui.Messages.Last())
                   replace.txtTaisho.Text = "a"
                   ' Button4 appends a tab to the target.
                   replace.Button4.PerformClick()
                   Assert.Equal("a" & vbTab, replace.txtTaisho.Text)
                   ' With CheckBox1 on, matching is case-sensitive, so "Cat" is replaced and "cat"
                   ' is not.
                   replace.CheckBox1.Checked = True
                   replace.txtTaisho.Text = "Cat"
                   replace.txtChikango.Text = "Dog"
                   Main.TextBox1.Text = "Cat cat"
                   replace.Button1.PerformClick()
                   Assert.Equal("Dog cat" & vbCrLf, Main.TextBox1.Text)
               End Sub)
        Assert.Contains("[FORM7]", File.ReadAllText(Dir & "/data/config1.ini", Sjis))
    End Sub

    <Fact>
    Public Sub ReplaceRewritesDroppedFiles()
        Dim folder As String = TempFolder()
        File.WriteAllText(folder & "/one.txt", "赤と青" & vbCrLf & "赤", Sjis)
        File.WriteAllText(folder & "/two.txt", "緑", Sjis)
        Ui.Fresh()
        Dim report As String = Nothing
        Ui.Run(Sub()
                   Main.ToolStripButton19.PerformClick()
                   Dim replace As Syvebex.Form7 = Syvebex.My.MyProject.Forms.Form7
                   replace.txtTaisho.Text = "赤"
                   replace.txtChikango.Text = "白"
                   ' Dropping files on TextBox1 rewrites each file in place and reports each one:
                   ' one.txt had two lines changed, two.txt nothing.
                   Ui.Raise(replace.TextBox1, "OnDragDrop", New DragEventArgs(New DataObject(DataFormats.FileDrop, {folder & "/one.txt", folder & "/two.txt"}), 0, 0, 0, DragDropEffects.Copy, DragDropEffects.Copy))
                   report = replace.TextBox1.Text
                   ' With the encoding label set to UTF-8, the next dropped file is read and
                   ' written as UTF-8.
                   Main.ToolStripLabel1.Text = "UTF-8"
                   File.WriteAllText(folder & "/three.txt", "赤", System.Text.Encoding.UTF8)
                   Ui.Raise(replace.TextBox1, "OnDragDrop", New DragEventArgs(New DataObject(DataFormats.FileDrop, {folder & "/three.txt"}), 0, 0, 0, DragDropEffects.Copy, DragDropEffects.Copy))
               End Sub)
        Assert.Equal("白" & vbCrLf, File.ReadAllText(folder & "/three.txt", System.Text.Encoding.UTF8))
        Assert.Equal("白と青" & vbCrLf & "白" & vbCrLf, File.ReadAllText(folder & "/one.txt", Sjis))
        ' A changed file's line has a tab and ◆ before its count; an unchanged file gets ◇ right
        ' after its path.
        Assert.Equal("【置換結果】" & vbCrLf & folder & "/one.txt" & vbTab & "◆2行置換しました。" & vbCrLf & folder & "/two.txt◇変更対象なし！", report)
    End Sub

    <Fact>
    Public Sub LayoutSplitsTheScreen()
        Ui.Fresh()
        Ui.Run(Sub()
                   ' ToolStripButton32 tiles the working area at full height: main on the left
                   ' half, templates on the third quarter and phrases on the last; a width of 1920
                   ' gives 0–960, 960–1440 and 1440–1920.
                   Main.ToolStripButton32.PerformClick()
                   Dim area As Rectangle = Screen.PrimaryScreen.WorkingArea
                   Assert.Equal(New Rectangle(0, 0, area.Width \ 2, area.Height), Main.Bounds)
                   Assert.Equal(New Rectangle(area.Width \ 2, 0, area.Width \ 4, area.Height), Templates.Bounds)
                   Assert.Equal(New Rectangle(area.Width * 3 \ 4, 0, area.Width \ 4, area.Height), Phrases.Bounds)
               End Sub)
    End Sub

    <Fact>
    Public Sub TemplateModeCopiesInsteadOfInserting()
        Ui.Fresh(, AddressOf WriteTemplates)
        Ui.Run(Sub()
                   ' With modeFLG 3, Enter copies the template body to the clipboard and shows it
                   ' in the window title instead of inserting it; the flag is set back to 0 at the
                   ' end.
                   Main.modeFLG = 3
                   Main.TextBox1.Text = ""
                   Main.ToolStripButton2.PerformClick()
                   Templates.DataGridView1.CurrentCell = Templates.DataGridView1(0, 2)
                   Ui.Key(Templates.DataGridView1, Keys.Enter)
                   Assert.Equal("三", Clipboard.GetText())
                   Assert.Equal("コピー→三", Templates.Text)
                   Assert.Equal("", Main.TextBox1.Text)
                   Main.modeFLG = 0
               End Sub)
    End Sub

    <Fact>
    Public Sub StartedWithTwoShowsThePhraseWindow()
        Ui.Fresh()
        Dim program As Process = Process.Start(New ProcessStartInfo("mono", "Syvebex.exe 2") With {.WorkingDirectory = Dir, .UseShellExecute = False})
        Try
            Dim names As String = ""
            For i As Integer = 1 To 60
                ' Lists the names of the program's visible windows, polling every half second for
                ' up to 30 seconds.
                Dim search As Process = Process.Start(New ProcessStartInfo("sh", "-c 'for w in $(xdotool search --onlyvisible --pid " & program.Id & " --name .); do xdotool getwindowname $w; done'") With {.UseShellExecute = False, .RedirectStandardOutput = True})
                names = search.StandardOutput.ReadToEnd()
                search.WaitForExit()
                ' Each name is on its own line, so the line feed stops a longer title that starts
                ' with this text from matching.
                If names.Contains("一行テンプレート" & vbLf) Then Exit For
                Threading.Thread.Sleep(500)
            Next
            Assert.Contains("一行テンプレート" & vbLf, names)
            Assert.DoesNotContain("複数行テンプレート" & vbLf, names)
        Finally
            program.Kill()
        End Try
    End Sub

    <Fact>
    Public Sub ClosingTheTemplateWindowInModesTwoAndThreeEndsWithoutMainSettings()
        ' In modes 2 and 3, closing that window with F9 must end the whole process within ten
        ' seconds.
        For Each mode As Integer In {2, 3}
            Ui.Fresh()
            ' The started program's main window is then the only one of that name.
            Ui.Run(Sub() Main.Dispose())
            Dim program As Process = Process.Start(New ProcessStartInfo("mono", "Syvebex.exe " & mode) With {.WorkingDirectory = Dir, .UseShellExecute = False})
            Try
                Dim window As String = XdotoolUntil("search --name ^Syvebex$", Function(found) found <> "")
                ' Without a window manager the keys go to the editor, whose F2 or F3 brings the window up.
                Process.Start("xdotool", "windowfocus --sync " & window & " key F" & mode & " sleep 1 key F9").WaitForExit()
                Assert.True(program.WaitForExit(10000))
            Finally
                If Not program.HasExited Then program.Kill()
            End Try
            Dim ini As String = File.ReadAllText(Dir & "/data/config1.ini", Sjis)
            Assert.Contains("[FORM" & mode & "]", ini)
            ' The text before the first [FORM section is the [MAIN] part, where formXc= would mean
            ' the main window's settings were written.
            Assert.DoesNotContain("formXc=", ini.Substring(0, ini.IndexOf("[FORM")))
        Next
    End Sub

    <Fact>
    Public Sub EditButtonsHandTheFilesToAnotherProgram()
        Ui.Fresh()
        ' Ui.Run rethrows with the full text of the inner exception as its message, so the checks
        ' find the exception type and the Process.Start frame in it.
        Dim err As Exception = Record.Exception(Sub() Ui.Run(Sub()
                                                                  Main.ToolStripButton1.PerformClick()
                                                                  Phrases.Button1.PerformClick()
                                                              End Sub))
        Assert.Contains("Win32Exception", err.Message)
        Assert.Contains("Process.Start", err.Message)
    End Sub

End Class
