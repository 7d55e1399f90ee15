''' <summary>
''' Drives the text dialogs end to end: a test sets the editor text, hands Ui.OnDialog the dialog's
''' name and a routine that fills its controls and presses OK, then clicks the menu item that opens
''' it and reads the editor back. Edited packs that order into one Ui.Run, and each test starts from
''' Ui.Fresh. The Form6 test instead clicks ToolStripButton2 and also checks the template files left
''' in text.
''' </summary>
Public Class DialogTests

    Private Function Edited(ByVal text As String, ByVal dialog As String, ByVal fill As Action(Of Form), ByVal menu As ToolStripMenuItem) As String
        Dim result As String = Nothing
        Ui.Run(Sub()
                   Main.TextBox1.Text = text
                   Ui.OnDialog(dialog, fill)
                   menu.PerformClick()
                   result = Main.TextBox1.Text
               End Sub)
        Return result
    End Function

    <Fact>
    Public Sub Form9BreaksEveryNBytesAndKeepsN()
        Ui.Fresh()
        Dim result As String = Edited("abcdef" & vbCrLf & "ghij", "Form9",
                                      Sub(f)
                                          CType(f, Syvebex.Form9).NumericUpDown1.Value = 4
                                          CType(f, Syvebex.Form9).Button1.PerformClick()
                                      End Sub, Main.指定したバイト毎に改行ToolStripMenuItem)
        ' No break from the input is kept: the ten characters run on across the old CRLF, every
        ' four single-byte characters end a line, and "ij" is the remainder.
        Assert.Equal("abcd" & vbCrLf & "efgh" & vbCrLf & "ij", result)
        ' The new N is stored in configdata(28), where Form9 starts from next time.
        Ui.Run(Sub() Assert.Equal("4", Main.configdata(28)))
    End Sub

    <Fact>
    Public Sub Form10BreaksAfterTheStringAndRefusesAnEmptyOne()
        Ui.Fresh()
        Dim fill = Function(s As String) Sub(f As Form)
                                        CType(f, Syvebex.Form10).TextBox1.Text = s
                                        CType(f, Syvebex.Form10).Button1.PerformClick()
                                        ' With an empty string Form10 shows its message and
                                        ' returns without closing, so the routine closes the
                                        ' dialog itself.
                                        If f.Visible Then f.Close()
                                    End Sub
        Assert.Equal("a,b" & vbCrLf & "c", Edited("a,b" & vbCrLf & "c", "Form10", fill(""), Main.指定した文字列のあとで改行ToolStripMenuItem))
        Assert.Equal("改行する文字列が入力されていません。", Ui.Messages.Last())
        Assert.Equal("a," & vbCrLf & "b" & vbCrLf & "c", Edited("a,b" & vbCrLf & "c", "Form10", fill(","), Main.指定した文字列のあとで改行ToolStripMenuItem))
    End Sub

    <Fact>
    Public Sub Form12AddsAfterAShiftJisByteAndToTheSelectedLines()
        Ui.Fresh()
        Dim fill = Function(mode As Integer, s As String) Sub(f As Form)
                                                        Dim d = CType(f, Syvebex.Form12)
                                                        d.TextBox1.Text = s
                                                        d.NumericUpDown2.Value = 3
                                                        If mode = 3 Then d.RadioButton3.Checked = True
                                                        d.Button1.PerformClick()
                                                    End Sub
        ' Byte 3 in Shift_JIS: あ ends at byte 2 and い at byte 4, the first to reach 3, so X goes
        ' after い; "ab" never reaches byte 3 and stays as it is; "abc" reaches it at c.
        Assert.Equal("あいXう" & vbCrLf & "ab" & vbCrLf & "abcX",
                     Edited("あいう" & vbCrLf & "ab" & vbCrLf & "abc", "Form12", fill(3, "X"), Main.行先頭に文字を追加ToolStripMenuItem))
        Dim result As String = Nothing
        Ui.Run(Sub()
                   Main.TextBox1.Text = "a" & vbCrLf & "b" & vbCrLf & "c"
                   ' Four characters, a, CR, LF and b, cover the first two lines, so "c" gets no
                   ' prefix.
                   Main.TextBox1.Select(0, 4)
                   Ui.OnDialog("Form12", fill(1, "> "))
                   Main.行先頭に文字を追加ToolStripMenuItem.PerformClick()
                   result = Main.TextBox1.Text
               End Sub)
        Assert.Equal("> a" & vbCrLf & "> b" & vbCrLf & "c", result)
    End Sub

    <Fact>
    Public Sub Form14BreaksEveryNLines()
        Ui.Fresh()
        Dim result As String = Edited("1" & vbCrLf & "2" & vbCrLf & "3" & vbCrLf & "4" & vbCrLf & "5", "Form14",
                                      Sub(f)
                                          CType(f, Syvebex.Form14).NumericUpDown1.Value = 2
                                          CType(f, Syvebex.Form14).Button1.PerformClick()
                                      End Sub, Main.行ごとに改行ToolStripMenuItem)
        Assert.Equal("1" & vbCrLf & "2" & vbCrLf & vbCrLf & "3" & vbCrLf & "4" & vbCrLf & vbCrLf & "5", result)
    End Sub

    <Fact>
    Public Sub Form6ChangesTheTemplateCount()
        ' tp1.txt is written first to show that Form6 keeps an existing template file and only
        ' creates the missing ones.
        Ui.Fresh(, Sub() File.WriteAllText(Dir & "/text/tp1.txt", "【残す】", Sjis))
        Ui.Run(Sub()
                   Main.ToolStripButton2.PerformClick()
                   Ui.OnDialog("Form6", Sub(f)
                                            CType(f, Syvebex.Form6).NumericUpDown1.Value = 42
                                            CType(f, Syvebex.Form6).Button1.PerformClick()
                                        End Sub)
                   Syvebex.My.MyProject.Forms.Form3.Button1.PerformClick()
                   Assert.Equal("42", Main.tenpuresuu.Text)
                   Assert.Equal(42, Syvebex.My.MyProject.Forms.Form3.DataGridView1.Rows.Count)
               End Sub)
        Assert.True(File.Exists(Dir & "/text/tp42.txt"))
        Assert.Equal("【残す】", File.ReadAllText(Dir & "/text/tp1.txt", Sjis))
    End Sub

End Class
