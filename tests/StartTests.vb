Imports System.Diagnostics

''' <summary>
''' Checks how the main window starts and ends: settings read from the config text that Ui.Fresh
''' writes, settings and history written back on close, and, in a separate mono process found with
''' xdotool, a file argument opening with its path as the window title.
''' </summary>
Public Class StartTests

    <Fact>
    Public Sub StartTakesSettingsFromConfig()
        Ui.Fresh("charaCode=UTF-8" & vbCrLf & "fontSize=6" & vbCrLf)
        Ui.Run(Sub()
                   Assert.Equal("UTF-8", Main.ToolStripLabel1.Text)
                   ' The config value fontSize=6 gives a 16-point editor font.
                   Assert.Equal(16.0F, Main.TextBox1.Font.Size)
               End Sub)
    End Sub

    <Fact>
    Public Sub ExitWritesSettingsAndHistory()
        Dim path As String = IO.Path.Combine(IO.Path.GetTempPath(), "履歴.txt")
        File.WriteAllText(path, "中身", Sjis)
        Ui.Fresh()
        Ui.Run(Sub()
                   ' Index 8 of the size box is saved as fontSize=8.
                   Main.ToolStripComboBox1.SelectedIndex = 8
                   Main.OpenFileToHistory(path)
                   Main.Close()
               End Sub)
        Dim ini As String = File.ReadAllText(Dir & "/data/config1.ini", Sjis)
        Assert.Contains("fontSize=8", ini)
        Assert.Contains("charaCode=Shift_JIS", ini)
        Assert.Equal(path, File.ReadAllLines(Dir & "/data/history.txt", Sjis)(0))
    End Sub

    <Fact>
    Public Sub FileArgumentIsOpenWithItsPathAsTitleAndNewClearsItWithoutAsking()
        Dim path As String = IO.Path.Combine(IO.Path.GetTempPath(), "argument" & Process.GetCurrentProcess().Id & ".txt")
        File.WriteAllText(path, "シフトJISの本文", Sjis)
        Ui.Fresh()
        Dim program As Process = Process.Start(New ProcessStartInfo("mono", "Syvebex.exe """ & path & """") With {.WorkingDirectory = Dir, .UseShellExecute = False})
        Try
            Dim window As String = XdotoolUntil("search --name """ & path & """", Function(found) found <> "")
            Assert.NotEqual("", window)
            ' F9 starts a new document without a confirmation, so the title goes straight back to
            ' Syvebex.
            Process.Start("xdotool", "windowfocus --sync " & window & " key F9").WaitForExit()
            Assert.Equal("Syvebex", XdotoolUntil("getwindowname " & window, Function(name) name = "Syvebex"))
        Finally
            ' Killed in Finally so that a failed check leaves no program running.
            program.Kill()
        End Try
    End Sub

End Class
