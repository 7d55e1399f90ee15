Imports System.Diagnostics

Public Class FileTests

    <Fact>
    Public Sub NewAsksWhenTheTextChangedAndClears()
        ' Cancel on the save prompt keeps the text, No (sent through F9) clears it unsaved, and
        ' Yes saves it to the file chosen in the dialog before clearing. Once the editor is empty
        ' and unchanged, a further new must not prompt at all.
        Ui.Fresh()
        Dim path As String = TempFolder() & "/new.txt"
        Ui.Run(Sub()
                   Main.TextBox1.Text = "abc"
                   ' Cancel aborts the new command, so "abc" must survive the click.
                   Ui.Answer = DialogResult.Cancel
                   Main.開くToolStripMenuItem.PerformClick()
                   Assert.Equal("現在の編集をファイルに保存しますか？", Ui.Messages.Last())
                   Assert.Equal("abc", Main.TextBox1.Text)
                   Ui.Answer = DialogResult.No
                   ' F9 triggers the same new command as the menu item; answering No clears the
                   ' editor without writing anything.
                   Ui.Key(Main.TextBox1, Keys.F9)
                   Assert.Equal("", Main.TextBox1.Text)
                   Main.TextBox1.Text = "def"
                   Ui.Answer = DialogResult.Yes
                   ' Ui.OnFileDialog sets the path the next file dialog returns, so the Yes answer
                   ' leads to a save under path instead of a blocking dialog.
                   Ui.OnFileDialog(path)
                   Main.ToolStripButton8.PerformClick()
                   Assert.Equal("", Main.TextBox1.Text)
                   ' This snapshot of the message count shows that the second new, on untouched
                   ' empty text, adds no prompt.
                   Dim asked As Integer = Ui.Messages.Count
                   Main.開くToolStripMenuItem.PerformClick()
                   Assert.Equal("", Main.TextBox1.Text)
                   Assert.Equal(asked, Ui.Messages.Count)
               End Sub)
        ' The saved file is checked after Run returns; with no encoding setting given to Ui.Fresh,
        ' the text is expected in Shift-JIS.
        Assert.Equal("def", File.ReadAllText(path, Sjis))
    End Sub

    <Fact>
    Public Sub OpenReadsByTheEncodingLabelAndTitlesAndRemembersTheFile()
        Dim folder As String = TempFolder()
        File.WriteAllText(folder & "/utf8.txt", "ユニコード", Text.Encoding.UTF8)
        File.WriteAllText(folder & "/sjis.txt", "シフトJIS", Sjis)
        ' The charaCode=UTF-8 setting makes the first open decode as UTF-8. The label click
        ' further down switches the encoding back, so the Shift-JIS file reads correctly.
        Ui.Fresh("charaCode=UTF-8")
        Ui.Run(Sub()
                   Ui.OnFileDialog(folder & "/utf8.txt")
                   Main.開くToolStripMenuItem1.PerformClick()
                   Assert.Equal("ユニコード", Main.TextBox1.Text)
                   ' After an open, the window title is the full path of the file.
                   Assert.Equal(folder & "/utf8.txt", Main.Text)
                   Main.ToolStripLabel1.PerformClick()
                   Ui.OnFileDialog(folder & "/sjis.txt")
                   Main.ToolStripButton10.PerformClick()
                   Assert.Equal("シフトJIS", Main.TextBox1.Text)
                   ' History lists the most recent file first: sjis.txt was opened after utf8.txt,
                   ' so it leads.
                   Assert.Equal({folder & "/sjis.txt", folder & "/utf8.txt"}, Main.開くToolStripMenuItem1.DropDownItems.Cast(Of ToolStripItem).Select(Function(i) i.Text).ToArray())
               End Sub)
    End Sub

    <Fact>
    Public Sub SaveAsksANameThenWritesAndMarksTheTitle()
        Dim folder As String = TempFolder()
        Ui.Fresh()
        Ui.Run(Sub()
                   Main.TextBox1.Text = "保存"
                   Ui.OnFileDialog(folder & "/a.txt")
                   ' With no current file, this save button asks for a name through the preset
                   ' dialog path.
                   Main.ToolStripButton9.PerformClick()
                   Assert.StartsWith("上書き保存(", Main.Label1.Text)
                   Assert.Equal(folder & "/a.txt", Main.Text)
                   ' After the save, configdata(37) holds the folder of the saved file with a
                   ' trailing slash.
                   Assert.Equal(folder & "/", Main.configdata(37))
                   ' The editor gets focus before the edit, since the title's modified marker is
                   ' checked after a change made in it.
                   Ui.FocusEditor()
                   Main.TextBox1.Text = "保存2"
                   ' WaitFor polls until the title carries the 【*更新】 marker, so the assertion does
                   ' not depend on when the title is updated.
                   Ui.WaitFor(Function() Main.Text.StartsWith("【*更新】"))
                   Assert.StartsWith("【*更新】", Main.Text)
                   ' Ctrl+S overwrites the current file directly, without a dialog.
                   Ui.Key(Main.TextBox1, Keys.Control Or Keys.S)
                   Assert.Equal("保存2", File.ReadAllText(folder & "/a.txt", Sjis))
                   Main.ToolStripLabel1.PerformClick()
                   ' A bare name from the dialog ends up in the remembered folder, as the read of
                   ' folder/b.txt below shows. The encoding label was switched just before, so
                   ' that file is written as UTF-8.
                   Ui.OnFileDialog("b.txt")
                   Main.上書き保存ToolStripMenuItem.PerformClick()
               End Sub)
        Assert.Equal("保存2", File.ReadAllText(folder & "/b.txt", Text.Encoding.UTF8))
    End Sub

    <Fact>
    Public Sub HistoryListsGreysOpensAndClears()
        Dim folder As String = TempFolder()
        File.WriteAllText(folder & "/a.txt", "エー", Sjis)
        ' history.txt is written before the window loads, with one existing file and one missing
        ' file.
        Ui.Fresh(, Sub() File.WriteAllText(Dir & "/data/history.txt", folder & "/a.txt" & vbCrLf & folder & "/gone.txt", Sjis))
        Ui.Run(Sub()
                   ' The missing file still gets a menu entry; only its grid row is greyed.
                   Assert.Equal(2, Main.開くToolStripMenuItem1.DropDownItems.Count)
                   ' The grid always has 20 rows. Row 0 is a.txt (shown by name, full path in the
                   ' tooltip), row 1 is the missing gone.txt, and row 2 is an empty slot, and both
                   ' of the latter are grey.
                   Assert.Equal(20, Main.DataGridView1.Rows.Count)
                   Assert.Equal("a.txt", Main.DataGridView1(0, 0).Value)
                   Assert.Equal(folder & "/a.txt", Main.DataGridView1(0, 0).ToolTipText)
                   Dim grey As Color = Color.FromArgb(208, 208, 208)
                   Assert.NotEqual(grey, Main.DataGridView1(0, 0).Style.BackColor)
                   Assert.Equal(grey, Main.DataGridView1(0, 1).Style.BackColor)
                   Assert.Equal(grey, Main.DataGridView1(0, 2).Style.BackColor)
                   Main.TextBox1.Text = "編集中"
                   ' A double-click on a history row opens that file. The unsaved "編集中" goes to
                   ' backup2.txt instead of prompting.
                   Main.DataGridView1.CurrentCell = Main.DataGridView1(0, 0)
                   Ui.Raise(Main.DataGridView1, "OnCellDoubleClick", New DataGridViewCellEventArgs(0, 0))
                   Assert.Equal("エー", Main.TextBox1.Text)
                   Assert.Contains("編集中", File.ReadAllText(Dir & "/data/backup2.txt", Sjis))
                   ' Button4 and Button5 set the splitter to fixed widths of 120 and 25.
                   Main.Button4.PerformClick()
                   Assert.Equal(120, Main.SplitContainer1.SplitterDistance)
                   Main.Button5.PerformClick()
                   Assert.Equal(25, Main.SplitContainer1.SplitterDistance)
                   Main.履歴クリアToolStripMenuItem.PerformClick()
                   Assert.Equal(0, Main.開くToolStripMenuItem1.DropDownItems.Count)
               End Sub)
    End Sub

    <Fact>
    Public Sub DroppedFileOpensAfterTheTextGoesToBackup2()
        Dim path As String = TempFolder() & "/dropped.txt"
        File.WriteAllText(path, "ドロップ", Sjis)
        Ui.Fresh()
        Ui.Run(Sub()
                   Dim asked As Integer = Ui.Messages.Count
                   Main.TextBox1.Text = "未保存"
                   ' A file dropped on the editor opens immediately, with no prompt; the replaced
                   ' unsaved text is kept in backup2.txt.
                   Ui.Raise(Main.TextBox1, "OnDragDrop", New DragEventArgs(New DataObject(DataFormats.FileDrop, {path}), 0, 0, 0, DragDropEffects.Copy, DragDropEffects.Copy))
                   Assert.Equal("ドロップ", Main.TextBox1.Text)
                   Assert.Equal(path, Main.Text)
                   ' The dropped file's text is unchanged, so F9 clears it without asking, and the
                   ' message count stays the same.
                   Ui.Key(Main.TextBox1, Keys.F9)
                   Assert.Equal("", Main.TextBox1.Text)
                   Assert.Equal(asked, Ui.Messages.Count)
               End Sub)
        Assert.Contains("未保存", File.ReadAllText(Dir & "/data/backup2.txt", Sjis))
    End Sub

    <Fact>
    Public Sub ReloadAndBackToOpenedAndSaved()
        Dim path As String = TempFolder() & "/r.txt"
        File.WriteAllText(path, "開いた", Sjis)
        Ui.Fresh()
        Ui.Run(Sub()
                   ' Reload with no current file only reports that nothing has been saved yet.
                   Main.ToolStripButton33.PerformClick()
                   Assert.Equal("ファイルがまだ保存されていません。", Ui.Messages.Last())
                   Main.OpenFileToHistory(path)
                   Main.TextBox1.Text = "保存した"
                   Ui.Key(Main.TextBox1, Keys.Control Or Keys.S)
                   Main.TextBox1.Text = "編集中"
                   ' ToolStripButton14 restores the text as it was when opened, and
                   ' ToolStripButton13 restores the text as last saved, so each keeps its own
                   ' copy.
                   Main.ToolStripButton14.PerformClick()
                   Assert.Equal("開いた", Main.TextBox1.Text)
                   Main.ToolStripButton13.PerformClick()
                   Assert.Equal("保存した", Main.TextBox1.Text)
                   ' The file is changed outside the editor; reload must pick up the new disk
                   ' content.
                   File.WriteAllText(path, "外で変えた", Sjis)
                   Main.ToolStripButton33.PerformClick()
                   Assert.Equal("外で変えた", Main.TextBox1.Text)
                   Dim asked As Integer = Ui.Messages.Count
                   ' Adding "。" makes the text differ from what was loaded, so new prompts (asked
                   ' + 1). Restoring the exact loaded text makes new clear without a prompt. This
                   ' shows the check compares content, not edit history.
                   Main.TextBox1.Text = "外で変えた。"
                   Ui.Answer = DialogResult.Cancel
                   Main.開くToolStripMenuItem.PerformClick()
                   Assert.Equal(asked + 1, Ui.Messages.Count)
                   Main.TextBox1.Text = "外で変えた"
                   Main.開くToolStripMenuItem.PerformClick()
                   Assert.Equal("", Main.TextBox1.Text)
                   Assert.Equal(asked + 1, Ui.Messages.Count)
               End Sub)
    End Sub

    <Fact>
    Public Sub LabelsSwitchAndAreKept()
        Ui.Fresh()
        Ui.Run(Sub()
                   ' One click on each label moves encoding to UTF-8 and font to Meiryo UI.
                   ' Closing the window persists both into config1.ini.
                   Main.ToolStripLabel1.PerformClick()
                   Main.ToolStripLabel6.PerformClick()
                   Assert.Equal("UTF-8", Main.ToolStripLabel1.Text)
                   Assert.Equal("Meiryo UI", Main.ToolStripLabel6.Text)
                   Main.Close()
               End Sub)
        Dim ini As String = File.ReadAllText(Dir & "/data/config1.ini", Sjis)
        Assert.Contains("charaCode=UTF-8", ini)
        Assert.Contains("font=Meiryo UI", ini)
    End Sub

    <Fact>
    Public Sub ExitAddsTheTextToBackup1()
        Ui.Fresh()
        Ui.Run(Sub()
                   ' The form is kept in a local so it can still be checked for disposal after the
                   ' exit command.
                   Dim window As Syvebex.Form1 = Main
                   window.TextBox1.Text = "最後の文"
                   window.終了ToolStripMenuItem.PerformClick()
                   Assert.True(window.IsDisposed)
               End Sub)
        Dim backup As String = File.ReadAllText(Dir & "/data/backup1.txt", Sjis)
        ' Each backup1 entry starts with a parenthesised header, followed by a line break, the
        ' text and another line break. Exit also stores window geometry under formXs=.
        Assert.StartsWith("(", backup)
        Assert.Contains(")" & vbCrLf & "最後の文" & vbCrLf, backup)
        Assert.Contains("formXs=", File.ReadAllText(Dir & "/data/config1.ini", Sjis))
    End Sub

    <Fact>
    Public Sub ExitWithoutBackupAsksAboutUnsavedText()
        ' With backup=0, closing asks about unsaved text, and neither Yes nor Cancel lets the
        ' window close here. After the backup menu item turns backups back on (backup=1 in the
        ' saved ini), a No answer closes it.
        Ui.Fresh("backup=0")
        Ui.Run(Sub()
                   Dim window As Syvebex.Form1 = Main
                   window.TextBox1.Text = "未保存"
                   For Each kept In {DialogResult.Yes, DialogResult.Cancel}
                       Ui.Answer = kept
                       window.Close()
                       Assert.False(window.IsDisposed)
                   Next
                   Assert.Equal("ファイルは保存されていません。" & vbCrLf & "終了する前に保存しますか？", Ui.Messages.Last())
                   window.バックアップを保存するToolStripMenuItem.PerformClick()
                   Ui.Answer = DialogResult.No
                   window.Close()
                   Assert.True(window.IsDisposed)
               End Sub)
        Assert.Contains("backup=1", File.ReadAllText(Dir & "/data/config1.ini", Sjis))
    End Sub

    <Fact>
    Public Sub ClearingBackupsEmptiesBothAfterAsking()
        Ui.Fresh()
        File.WriteAllText(Dir & "/data/backup1.txt", "一")
        File.WriteAllText(Dir & "/data/backup2.txt", "二")
        Ui.Run(Sub()
                   ' No leaves both backup files untouched, and Yes empties both.
                   Ui.Answer = DialogResult.No
                   Main.バックアップをクリアするToolStripMenuItem.PerformClick()
                   Assert.Equal("一", File.ReadAllText(Dir & "/data/backup1.txt"))
                   Ui.Answer = DialogResult.Yes
                   Main.バックアップをクリアするToolStripMenuItem.PerformClick()
               End Sub)
        Assert.Equal("", File.ReadAllText(Dir & "/data/backup1.txt"))
        Assert.Equal("", File.ReadAllText(Dir & "/data/backup2.txt"))
    End Sub

    <Fact>
    Public Sub AnotherInstanceStarts()
        Ui.Fresh()
        ' ToolStripButton35 launches a separate process. pgrep is polled up to 100 times at 100 ms
        ' intervals for its PID; TryParse leaves started at 0 while nothing is found.
        Ui.Run(Sub() Main.ToolStripButton35.PerformClick())
        Dim started As Integer = 0
        For i As Integer = 1 To 100
            Dim pgrep As Process = Process.Start(New ProcessStartInfo("pgrep", "-f Syvebex.exe") With {.UseShellExecute = False, .RedirectStandardOutput = True})
            Integer.TryParse(pgrep.StandardOutput.ReadLine(), started)
            pgrep.WaitForExit()
            If started <> 0 Then Exit For
            Threading.Thread.Sleep(100)
        Next
        Assert.NotEqual(0, started)
        ' Waiting three seconds shows the new instance keeps running rather than exiting at once;
        ' it is then killed so it does not outlive the test.
        Threading.Thread.Sleep(3000)
        Assert.False(Process.GetProcessById(started).HasExited)
        Process.GetProcessById(started).Kill()
    End Sub

    <Fact>
    Public Sub OtherProgramsGetTheSavedFile()
        Dim path As String = TempFolder() & "/web.txt"
        Ui.Fresh()
        ' F5 saves the text to the dialog path and then hands the file to another program. In the
        ' test environment that launch throws a Win32Exception out of Ui.Run, captured here, yet
        ' the file must already be written.
        Dim err As Exception = Record.Exception(Sub()
                                                   Ui.Run(Sub()
                                                              Main.TextBox1.Text = "ブラウザ"
                                                              Ui.OnFileDialog(path)
                                                              Ui.Key(Main.TextBox1, Keys.F5)
                                                          End Sub)
                                               End Sub)
        Assert.Equal("ブラウザ", File.ReadAllText(path, Sjis))
        Assert.Contains("Win32Exception", err.Message)
        Ui.Run(Sub()
                   ' This launch button reports its failure as a message instead of throwing.
                   Main.ToolStripButton30.PerformClick()
                   Assert.StartsWith("サクラエディタで起動できませんでした。", Ui.Messages.Last())
               End Sub)
    End Sub

End Class
