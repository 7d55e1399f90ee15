''' <summary>
''' The clipboard text handed to ClipboardHandler.
''' </summary>
Public Class ClipboardEventArgs
    Inherits EventArgs

    Public ReadOnly Text As String

    Public Sub New(ByVal str As String)
        Text = str
    End Sub
End Class

''' <summary>
''' Raises ClipboardHandler once each time the clipboard's text changes, with that text. There is
''' no clipboard-viewer chain here, so the clipboard is read on a timer of the form's thread until
''' the form closes.
''' </summary>
Public Class MyClipboardViewer
    Public Event ClipboardHandler(ByVal sender As Object, ByVal args As ClipboardEventArgs)

    Private WithEvents watchTimer As New Timer With {.Interval = 200}
    Private lastText As String

    Public Sub New(ByVal f As Form)
        lastText = ClipboardText()
        AddHandler f.FormClosed, Sub() watchTimer.Stop()
        watchTimer.Start()
    End Sub

    Private Sub watchTimer_Tick(sender As Object, e As EventArgs) Handles watchTimer.Tick
        CheckNow()
    End Sub

    ''' <summary>
    ''' Reads the clipboard at once. Windows tells a viewer of the program's own copy before
    ''' Clipboard.SetText returns, and CopyRuZoh relies on that.
    ''' </summary>
    Public Sub CheckNow()
        Dim nowText As String = ClipboardText()
        If nowText <> lastText Then
            lastText = nowText
            If nowText <> "" Then RaiseEvent ClipboardHandler(Me, New ClipboardEventArgs(nowText))
        End If
    End Sub

    Private Function ClipboardText() As String
        Try
            Return Clipboard.GetText()
        Catch ex As Exception
            Return lastText
        End Try
    End Function
End Class
