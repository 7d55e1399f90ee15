Imports System.Net
Imports System.Net.Sockets
Imports System.Threading

''' <summary>
''' Each test instance runs its own loopback HTTP server that serves two fixed RSS feeds; Dispose
''' closes it.
''' </summary>
Public Class RssTests
    Implements IDisposable

    Private ReadOnly server As New HttpListener
    Private ReadOnly address As String

    ''' <summary>
    ''' Feeds are keyed by request path. Their dates give one cross-feed order: B1 (4 Jan), A2 (3
    ''' Jan 10:00 +0900, i.e. 01:00 UTC), A1 (2 Jan), B0 (1 Jan).
    ''' </summary>
    Private Shared ReadOnly feeds As New Dictionary(Of String, String) From {
        {"/a.xml", Feed("フィードA", {"A1", "http://a.example/1", "Mon, 02 Jan 2006 15:04:05 GMT"}, {"A2", "http://a.example/2", "Tue, 03 Jan 2006 10:00:00 +0900"})},
        {"/b.xml", Feed("フィードB", {"B1", "http://b.example/1", "Wed, 04 Jan 2006 08:00:00 GMT"}, {"B0", "http://b.example/0", "Sun, 01 Jan 2006 09:30:00 +0000"})}}

    ''' <summary>
    ''' Each item array holds title, link and pubDate, in that order. Values are concatenated into
    ''' the XML unescaped.
    ''' </summary>
    Private Shared Function Feed(ByVal title As String, ParamArray items As String()()) As String
        Return "<?xml version=""1.0"" encoding=""UTF-8""?><rss version=""2.0""><channel><title>" & title & "</title><link>http://feed.example/</link>" &
            String.Concat(items.Select(Function(i) "<item><title>" & i(0) & "</title><link>" & i(1) & "</link><pubDate>" & i(2) & "</pubDate></item>")) &
            "</channel></rss>"
    End Function

    Public Sub New()
        ' Binding a TcpListener to port 0 obtains a free port; it is stopped again so that
        ' HttpListener can take that port.
        Dim probe As New TcpListener(IPAddress.Loopback, 0)
        probe.Start()
        address = "http://127.0.0.1:" & CType(probe.LocalEndpoint, IPEndPoint).Port & "/"
        probe.Stop()
        server.Prefixes.Add(address)
        server.Start()
        Dim serving As New Thread(Sub()
                                      Try
                                          ' Requests are served until server.Close makes
                                          ' GetContext throw, which the empty Catch turns into the
                                          ' end of the thread.
                                          Do
                                              Dim context As HttpListenerContext = server.GetContext()
                                              ' The body is encoded as UTF-8 to match the encoding
                                              ' declared in the XML header.
                                              Dim body As Byte() = Text.Encoding.UTF8.GetBytes(feeds(context.Request.Url.AbsolutePath))
                                              context.Response.OutputStream.Write(body, 0, body.Length)
                                              context.Response.Close()
                                          Loop
                                      Catch ex As Exception
                                      End Try
                                  End Sub) With {.IsBackground = True}
        serving.Start()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        server.Close()
    End Sub

    ''' <summary>
    ''' Writes the feed list to rss.txt, starts a window with the given config, clears the editor,
    ''' clicks the button and returns the inserted text. The button comes through a Func so it is
    ''' looked up on the window current at click time.
    ''' </summary>
    Private Function Inserted(ByVal rss As String, ByVal config As String, ByVal button As Func(Of ToolStripButton)) As String
        Ui.Fresh(config, Sub() File.WriteAllText(Dir & "/data/rss.txt", rss, Sjis))
        Dim result As String = Nothing
        Ui.Run(Sub()
                   Main.TextBox1.Text = ""
                   button().PerformClick()
                   result = Main.TextBox1.Text
               End Sub)
        Return result
    End Function

    <Fact>
    Public Sub HeadlinesGroupedByFeedWithTheUrlOption()
        Dim feedsFile As String = address & "a.xml" & vbCrLf & address & "b.xml"
        ' Each feed gives a 【title】 heading, then one ◆ line per item in feed order, with a blank
        ' line between feeds. With empty config no link is shown, while rssURL=0 inserts the link
        ' before the date.
        Assert.Equal("【フィードA】" & vbCrLf & "◆A1 (Mon, 02 Jan 2006 15:04:05 GMT)" & vbCrLf & "◆A2 (Tue, 03 Jan 2006 10:00:00 +0900)" & vbCrLf & vbCrLf &
                     "【フィードB】" & vbCrLf & "◆B1 (Wed, 04 Jan 2006 08:00:00 GMT)" & vbCrLf & "◆B0 (Sun, 01 Jan 2006 09:30:00 +0000)" & vbCrLf,
                     Inserted(feedsFile, "", Function() Main.ToolStripButton27))
        Assert.StartsWith("【フィードA】" & vbCrLf & "◆A1 (http://a.example/1) (Mon, 02 Jan 2006 15:04:05 GMT)" & vbCrLf,
                          Inserted(feedsFile, "rssURL=0", Function() Main.ToolStripButton27))
    End Sub

    <Fact>
    Public Sub AllFeedsInOneListByDateAndTheOrderOption()
        Dim feedsFile As String = address & "a.xml" & vbCrLf & address & "b.xml"
        ' order takes characters 1-2 of each line, the item title after ◆. An exact four-entry
        ' result means the merged list has no heading and no trailing line break.
        Dim order = Function(text As String) String.Join(",", text.Split({vbCrLf}, StringSplitOptions.None).Select(Function(l) l.Substring(1, 2)))
        Dim newest As String = Inserted(feedsFile, "", Function() Main.ToolStripButton28)
        ' Newest first by default; rssDESC=1 reverses to oldest first. The original pubDate text
        ' is kept as written, offset included.
        Assert.Equal("B1,A2,A1,B0", order(newest))
        Assert.Contains("◆A2 (Tue, 03 Jan 2006 10:00:00 +0900)", newest)
        Assert.Equal("B0,A1,A2,B1", order(Inserted(feedsFile, "rssDESC=1", Function() Main.ToolStripButton28)))
        Assert.Contains("(http://b.example/1)", Inserted(feedsFile, "rssURL=0", Function() Main.ToolStripButton28))
    End Sub

    <Fact>
    Public Sub NoReachableFeedShowsTheErrorAndLeavesTheText()
        For Each button As Func(Of ToolStripButton) In {Function() Main.ToolStripButton27, Function() Main.ToolStripButton28}
            ' An empty feed list and an unreachable URL on port 9 must each leave the editor empty
            ' and show the RSS error message, for both buttons.
            For Each rss As String In {"", "http://127.0.0.1:9/none.xml"}
                Assert.Equal("", Inserted(rss, "", button))
                Assert.StartsWith("RSS取得中に何かエラーが発生しました。", Ui.Messages.Last())
            Next
        Next
    End Sub

End Class
