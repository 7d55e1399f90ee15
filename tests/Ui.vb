Imports System.Reflection
Imports System.Text
Imports System.Threading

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

    Public ReadOnly Property Main As Syvebex.Form1
        Get
            Return Syvebex.My.MyProject.Forms.Form1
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
    Public Sub Fresh(Optional ByVal config As String = "")
        Run(Sub()
                For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                    f.Dispose()
                Next
                Syvebex.My.MyProject.Forms.Form1 = Nothing
                File.WriteAllText(Dir & "/data/config1.ini", "[MAIN]" & vbCrLf & config, Sjis)
                For Each name As String In Directory.GetFiles(Dir & "/data", "*.txt").Concat(Directory.GetFiles(Dir & "/text", "*.txt"))
                    File.WriteAllText(name, "")
                Next
                Messages.Clear()
                Answer = DialogResult.OK
                dialogs.Clear()
                Main.Show()
            End Sub)
    End Sub

    Private Sub Start()
        Environment.CurrentDirectory = Dir
        Dim ready As New ManualResetEvent(False)
        Dim t As New Thread(Sub()
                                marshal = New Control()
                                marshal.CreateControl()
                                Dim watcher As New System.Windows.Forms.Timer With {.Interval = 50}
                                AddHandler watcher.Tick, AddressOf Watch
                                watcher.Start()
                                ready.Set()
                                Application.Run()
                            End Sub)
        t.SetApartmentState(ApartmentState.STA)
        t.IsBackground = True
        t.Start()
        ready.WaitOne()
    End Sub

    Private Sub Watch(sender As Object, e As EventArgs)
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            If f.GetType().Name = "MessageBoxForm" Then
                If f.Tag Is Nothing Then
                    f.Tag = "answered"
                    Messages.Add(CStr(f.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(f)))
                    f.DialogResult = Answer
                End If
            ElseIf dialogs.ContainsKey(f.Name) AndAlso f.Visible Then
                Dim action As Action(Of Form) = dialogs(f.Name)
                dialogs.Remove(f.Name)
                ' Run after this tick, so that the next ticks answer the message boxes it shows.
                marshal.BeginInvoke(action, f)
            End If
        Next
    End Sub
End Module
