Imports System.Reflection
Imports System.Text
Imports System.Threading
Imports System.Diagnostics

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs test code on one UI thread, where the program's default form instances live, answers the
''' message boxes the code shows and hands the dialogs it opens to the test.
''' </summary>
Public Module Ui
    Public ReadOnly Sjis As Encoding = Encoding.GetEncoding("shift_jis")
    Public ReadOnly Dir As String = AppDomain.CurrentDomain.BaseDirectory.TrimEnd("/"c)
    ''' <summary>The texts of the message boxes shown, oldest first.</summary>
    Public ReadOnly Messages As New List(Of String)
    ''' <summary>What the next message boxes answer.</summary>
    Public Answer As DialogResult = DialogResult.OK
    Private ReadOnly dialogs As New Dictionary(Of String, Action(Of Form))
    Private marshal As Control

    ''' <summary>The main window: the default instance of the UI thread.</summary>
    Public ReadOnly Property Main As Syvebex.Form1
        Get
            Dim window As Syvebex.Form1 = Nothing
            Run(Sub() window = Syvebex.My.MyProject.Forms.Form1)
            Return window
        End Get
    End Property

    ''' <summary>Runs the action on the UI thread and rethrows what it threw.</summary>
    Public Sub Run(ByVal action As Action)
        If marshal Is Nothing Then Start()
        Dim err As Exception = Nothing
        marshal.Invoke(Sub()
                           Try
                               action()
                           Catch ex As Exception
                               err = ex
                           End Try
                       End Sub)
        If err IsNot Nothing Then Throw New Exception(err.ToString(), err)
    End Sub

    ''' <summary>The next form of this name that opens is handed to the action.</summary>
    Public Sub OnDialog(ByVal name As String, ByVal action As Action(Of Form))
        dialogs(name) = action
    End Sub

    ''' <summary>Puts the shipped data back, closes every form and opens a new main window.</summary>
    Public Sub Fresh(Optional ByVal config As String = "", Optional ByVal setup As Action = Nothing)
        Run(Sub()
                For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                    f.Dispose()
                Next
                Syvebex.My.MyProject.Forms.Form1 = Nothing
                ' Mono keeps the shortcut items of closed windows in a process-wide list, where
                ' they would take the next window's shortcut keys; one program run has one window.
                CType(GetType(ToolStripManager).GetField("menu_items", BindingFlags.Static Or BindingFlags.NonPublic).GetValue(Nothing), IList).Clear()
                File.WriteAllText(Dir & "/data/config1.ini", "[MAIN]" & vbCrLf & config, Sjis)
                For Each name As String In Directory.GetFiles(Dir & "/data", "*.txt").Concat(Directory.GetFiles(Dir & "/text", "*.txt"))
                    File.WriteAllText(name, "")
                Next
                For n As Integer = 41 To 50
                    File.Delete(Dir & "/text/tp" & n & ".txt")
                Next
                If setup IsNot Nothing Then setup()
                Messages.Clear()
                Answer = DialogResult.OK
                dialogs.Clear()
                Main.Show()
            End Sub)
    End Sub

    ''' <summary>The next file dialog that opens chooses this path.</summary>
    Public Sub OnFileDialog(ByVal path As String)
        OnDialog("DialogForm", Sub(f)
                                   f.Controls.OfType(Of ComboBox).First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = path
                                   f.Controls.OfType(Of Button).First(Function(b) b.Text = "Open" OrElse b.Text = "Save").PerformClick()
                               End Sub)
    End Sub

    ''' <summary>Raises an event of the control as the control itself does, through its OnX method.</summary>
    Public Sub Raise(ByVal target As Control, ByVal onMethod As String, ByVal args As EventArgs)
        Dim m As MethodInfo = target.GetType().GetMethods(BindingFlags.Instance Or BindingFlags.NonPublic).First(Function(x) x.Name = onMethod AndAlso x.GetParameters().Length = 1)
        m.Invoke(target, {args})
    End Sub

    ''' <summary>A key pressed in the control: menu shortcuts first, then the control's KeyDown.</summary>
    Public Sub Key(ByVal target As Control, ByVal keyData As Keys)
        Dim shortcut As MethodInfo = GetType(Control).GetMethod("ProcessCmdKey", BindingFlags.Instance Or BindingFlags.NonPublic)
        If Not CBool(shortcut.Invoke(target, {Message.Create(target.Handle, &H100, IntPtr.Zero, IntPtr.Zero), keyData})) Then Raise(target, "OnKeyDown", New KeyEventArgs(keyData))
    End Sub

    ''' <summary>Shows the main window with the focus in the editor, as a user clicking in it.</summary>
    Public Sub FocusEditor()
        Dim until As Date = Now.AddSeconds(5)
        Process.Start("xdotool", "windowfocus " & Main.Handle.ToString()).WaitForExit()
        Do Until Main.TextBox1.Focused OrElse Now > until
            Main.Activate()
            Main.TextBox1.Focus()
            Application.DoEvents()
            Thread.Sleep(20)
        Loop
    End Sub

    ''' <summary>Lets the program's timers run until the condition holds, five seconds at most.</summary>
    Public Sub WaitFor(ByVal condition As Func(Of Boolean))
        Dim until As Date = Now.AddSeconds(5)
        Do Until condition() OrElse Now > until
            Application.DoEvents()
            Thread.Sleep(10)
        Loop
    End Sub

    ''' <summary>A new empty folder for the test's own files.</summary>
    Public Function TempFolder() As String
        Dim folder As String = IO.Path.Combine(IO.Path.GetTempPath(), "syvebex-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(folder)
        Return folder
    End Function

    ''' <summary>What xdotool prints, tried until it prints the expected text, for 30 seconds at most.</summary>
    Public Function XdotoolUntil(ByVal arguments As String, ByVal expected As Func(Of String, Boolean)) As String
        Dim answer As String = ""
        For i As Integer = 1 To 60
            Dim xdotool As Process = Process.Start(New ProcessStartInfo("xdotool", arguments) With {.UseShellExecute = False, .RedirectStandardOutput = True})
            answer = xdotool.StandardOutput.ReadToEnd().Trim()
            xdotool.WaitForExit()
            If expected(answer) Then Exit For
            Threading.Thread.Sleep(500)
        Next
        Return answer
    End Function

    Private Sub Start()
        Environment.CurrentDirectory = Dir
        ' Mono's file dialog reopens the folder it remembers here and hangs when that folder is gone,
        ' as a test folder of an earlier run is.
        File.Delete(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile) & "/.mono/mwf_config")
        Dim ready As New ManualResetEvent(False)
        Dim t As New Thread(Sub()
                                marshal = New Control()
                                marshal.CreateControl()
                                Dim watcher As New System.Windows.Forms.Timer With {.Interval = 50}
                                AddHandler watcher.Tick, AddressOf Watch
                                watcher.Start()
                                ready.Set()
                                ' Application.Exit, as the 2 and 3 modes call it, ends one loop.
                                Do
                                    Application.Run()
                                Loop
                            End Sub)
        t.SetApartmentState(ApartmentState.STA)
        t.IsBackground = True
        t.Start()
        ready.WaitOne()
    End Sub

    ' File dialogs have no name, so they are known by their type.
    Private Function DialogKey(ByVal f As Form) As String
        Return If(f.Name = "", f.GetType().Name, f.Name)
    End Function

    Private Sub Watch(sender As Object, e As EventArgs)
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            If f.GetType().Name = "MessageBoxForm" Then
                If f.Tag Is Nothing Then
                    f.Tag = "answered"
                    Messages.Add(CStr(f.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(f)))
                    f.DialogResult = Answer
                End If
            ElseIf dialogs.ContainsKey(DialogKey(f)) AndAlso f.Visible Then
                Dim key As String = DialogKey(f)
                Dim action As Action(Of Form) = dialogs(key)
                dialogs.Remove(key)
                ' Run after this tick, so that the next ticks answer the message boxes it shows.
                marshal.BeginInvoke(action, f)
            End If
        Next
    End Sub
End Module
