' Adds Form1's toolbar and menu handlers for pulling RSS feeds into text, reshaping the editor
' text (line breaks, case and byte-width wrapping), and toggling options kept in configdata. There
' are two RSS paths. ToolStripButton27 lists items feed by feed, while newsTimeLine merges the
' items of every feed and sorts them by pubDate. Both download each URL in rssNews, scan the raw
' XML with IndexOf and Remove, and pass the result to Form2 by setting Form2.phrasei before
' calling Form2.phraseInsert. The selection-based text tools use the same
' phrasei-then-phraseInsert order, and write TextBox1.Text directly when nothing is selected. The
' option toggles flip a menu check and write 0 or 1 into configdata slots that the RSS code reads
' on its next run.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds one text block in feed order: for each feed URL, a 【channel title】 line, then one ◆
    ''' line per item with its title, an optional link and its pubDate. The form stays disabled
    ''' during the blocking downloads and is re-enabled at the end, on success and after an error
    ''' alike.
    ''' </summary>
    Private Sub ToolStripButton27_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton27.Click
        Dim web As New System.Net.WebClient()
        Dim ritu As String
        Dim buf As String
        Dim buf2 As String

        Dim rssTitle As String

        Try
            '処理が重いため、フォームを無効にする
            Me.Enabled = False
            'フォームを無効にしたことをすぐに表示する
            Application.DoEvents()
            ' An empty rssNews skips the loop and leaves buf Nothing, so the Remove after the loop
            ' throws and the error box is shown.
            For t = 0 To (rssNews.Count - 1)
                Dim byteArrayData As Byte() = web.DownloadData(rssNews(t)) 'Rss()をここで取得

                ' The bytes are decoded as UTF-8 whatever encoding the feed declares.
                buf2 = System.Text.Encoding.GetEncoding("UTF-8").GetString(byteArrayData)

                ' The first <title> in the document is the channel's own title, because it comes
                ' before any <item>. Everything up to and including that tag is cut off.
                rssTitle = buf2.Remove(0, buf2.IndexOf("<title>", StringComparison.OrdinalIgnoreCase) + "<title>".Length)
                rssTitle = rssTitle.Remove(rssTitle.IndexOf("</title>", System.StringComparison.OrdinalIgnoreCase))
                rssTitle = "【" + rssTitle + "】"
                buf = buf + vbNewLine + rssTitle
                ' The inner loop has no exit test. Once no further <item> or <title> remains,
                ' IndexOf returns -1, a later Remove receives a negative index or count and
                ' throws, and this empty Catch ends the feed while keeping the items already
                ' appended.
                Try
                    While True
                        ' Cutting through the next <item> before searching for <title> keeps the
                        ' search inside the current item, so the channel title is not picked up
                        ' again as an item.
                        buf2 = buf2.Remove(0, buf2.IndexOf("<item>", StringComparison.OrdinalIgnoreCase) + "<item>".Length) 'itemからを見ている
                        buf2 = buf2.Remove(0, buf2.IndexOf("<title>", StringComparison.OrdinalIgnoreCase)) 'titleから
                        ' ritu still starts with the opening <title> tag here; the Replace on the
                        ' next line strips it.
                        ritu = buf2.Remove(buf2.IndexOf("</title>", StringComparison.OrdinalIgnoreCase))
                        buf = buf & vbNewLine + "◆" & ritu.Replace("<title>", "") 'NEWS ZERO　ニュースに〇〇
                        buf2 = buf2.Remove(0, buf2.IndexOf("<link>", StringComparison.OrdinalIgnoreCase) + "<link>".Length)
                        ritu = buf2.Remove(buf2.IndexOf("</link>", StringComparison.OrdinalIgnoreCase))

                        ' configdata(26) is 0 unless URLを表示しない is checked, so links are included
                        ' by default.
                        If configdata(26) = 0 Then
                            buf = buf & " (" & ritu & ")"
                        End If
                        buf2 = buf2.Remove(0, buf2.IndexOf("<pubDate>", StringComparison.OrdinalIgnoreCase) + "<pubDate>".Length)
                        ritu = buf2.Remove(buf2.IndexOf("</pubDate>", StringComparison.OrdinalIgnoreCase))
                        ' The pubDate is appended unconditionally, in the feed's own text form.
                        buf = buf & " (" & ritu & ")"

                    End While
                Catch ex As Exception
                End Try
                ' This trailing line break leaves a blank line between feeds.
                buf = buf & vbNewLine
            Next
            ' buf began as vbNewLine plus the first title, so removing two characters drops that
            ' leading CR LF pair.
            buf = buf.Remove(0, 2) 'とりあえず、頭の改行2つをカット

            ' The text reaches Form2 only through phrasei, so phrasei has to be set before the
            ' argument-less phraseInsert call.
            Form2.phrasei = buf
            Form2.phraseInsert()

        Catch ex As Exception
            MessageBox.Show("RSS取得中に何かエラーが発生しました。" & vbCrLf & "RSSの取得先URLが正しいか、現時点でも存在するURLか、確認して下さい。" & vbCrLf & "（「機能(T)」⇒「RSSを追加・削除する」よりRSS取得先を確認可能です）" & vbCrLf & vbCrLf & "＜エラーメッセージ＞" & vbCrLf & ex.Message, "情報", MessageBoxButtons.OK, MessageBoxIcon.Information)

        End Try

        ' This line sits outside the Try, so the form is re-enabled after success and after the
        ' error box.
        Me.Enabled = True
    End Sub

    Private Sub ToolStripButton28_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton28.Click
        newsTimeLine()
    End Sub

    ''' <summary>
    ''' Merges the items of every feed into one list ordered by pubDate, newest first unless
    ''' configdata(25) is 1. Each item becomes "◆title (link) (date)" in ayDate1. A numeric key is
    ''' then cut from a fixed position at the end of that string, the keys are sorted, and the items
    ''' are emitted in key order.
    ''' </summary>
    Public Sub newsTimeLine()

        Dim web As New System.Net.WebClient()
        Dim naichu As String, naichu_temp As String = ""
        Dim buf2 As String

        Dim ayDate1 As New ArrayList
        Dim ayArr As ArrayList 'あとで使用する。
        ' Row 0 holds each item's original index, row 1 its sort key and row 2 its display text,
        ' with one column per item.
        Dim serializedDate(,) As String

        Dim date11() As Long

        '処理が重いため、フォームを無効にする
        Me.Enabled = False
        'フォームを無効にしたことをすぐに表示する
        Application.DoEvents()
        Try

            For t = 0 To (rssNews.Count - 1)
                Dim byteArrayData As Byte() = web.DownloadData(rssNews(t)) 'Rss()をここで取得
                buf2 = System.Text.Encoding.GetEncoding("UTF-8").GetString(byteArrayData)

                ' This loop stops by itself when no <item> follows the current pubDate. A feed
                ' with no <item> at all makes the title search throw on the first pass, which
                ' aborts the whole timeline into the error box.
                Do
                    buf2 = buf2.Remove(0, buf2.IndexOf("<item>", StringComparison.OrdinalIgnoreCase) + "<item>".Length)        'itemからを見ている
                    buf2 = buf2.Remove(0, buf2.IndexOf("<title>", StringComparison.OrdinalIgnoreCase)) 'titleから
                    naichu = buf2.Remove(buf2.IndexOf("</title>", StringComparison.OrdinalIgnoreCase))
                    naichu_temp = naichu.Replace("<title>", "") 'NEWS ZERO　ニュースに〇〇
                    buf2 = buf2.Remove(0, buf2.IndexOf("<link>", StringComparison.OrdinalIgnoreCase) + "<link>".Length)
                    naichu = buf2.Remove(buf2.IndexOf("</link>", StringComparison.OrdinalIgnoreCase))
                    If configdata(26) = 0 Then
                        naichu_temp = naichu_temp & " (" & naichu & ")"
                    End If
                    buf2 = buf2.Remove(0, buf2.IndexOf("<pubDate>", StringComparison.OrdinalIgnoreCase) + "<pubDate>".Length)
                    naichu = buf2.Remove(buf2.IndexOf("</pubDate>", StringComparison.OrdinalIgnoreCase))
                    ' The ◆ marker is added last, after the optional link, so every entry ends
                    ' with " (" + pubDate + ")".
                    naichu_temp = "◆" & naichu_temp & " (" & naichu & ")"
                    ayDate1.Add(naichu_temp)
                Loop Until buf2.IndexOf("<item>", StringComparison.OrdinalIgnoreCase) < 0
            Next

            ReDim serializedDate(2, ayDate1.Count - 1)

            'ここからシリアライズを行う。
            For t = 0 To (ayDate1.Count - 1)
                Dim sortKey As String
                ' Only dates ending in GMT are converted. The test looks for "GMT)" because a
                ' closing parenthesis follows the date.
                If ayDate1.Item(t).ToString.IndexOf("GMT)") > 0 Then
                    Dim pubDate As DateTimeOffset
                    ' An RFC 822 date such as "Mon, 02 Jan 2006 15:04:05 GMT" is 29 characters
                    ' long. The last 30 characters are that date plus ")", so the 29-character
                    ' substring is the date alone.
                    pubDate = DateTimeOffset.Parse(ayDate1.Item(t).ToString.Substring(ayDate1.Item(t).length - 30, 29))
                    pubDate = pubDate.ToLocalTime()

                    Dim enUS As New System.Globalization.CultureInfo("en-US")
                    ' Cutting at length - 32 removes " (", the 29-character date and ")". The new
                    ' suffix has the form "(ddd dd MMM yyyy HH:mm:ss +0900)", holding the
                    ' converted local time followed by a fixed " +0900" text. The en-US culture
                    ' keeps English day and month names, which the month replacements below depend
                    ' on.
                    ayDate1.Item(t) = ayDate1.Item(t).ToString.Substring(0, ayDate1.Item(t).length - 32) & ("(") & pubDate.ToString("ddd dd MMM yyyy HH:mm:ss", enUS) & (" +0900)")
                End If
                ' Both the rebuilt suffix and an original "... 02 Jan 2006 15:04:05 +0900)" end
                ' with 27 characters counted from the day. These 20 characters are therefore "02
                ' Jan 2006 15:04:05"; a date of another length or layout yields a different slice.
                sortKey = ayDate1.Item(t).ToString.Substring(ayDate1.Item(t).length - 27, 20)
                System.Console.WriteLine(sortKey)
                sortKey = sortKey.Replace(" ", "")
                sortKey = sortKey.Replace(":", "")
                sortKey = sortKey.Replace("Jan", "01")
                sortKey = sortKey.Replace("Feb", "02")
                sortKey = sortKey.Replace("Mar", "03")
                sortKey = sortKey.Replace("Apr", "04")
                sortKey = sortKey.Replace("May", "05")
                sortKey = sortKey.Replace("Jun", "06")
                sortKey = sortKey.Replace("Jul", "07")
                sortKey = sortKey.Replace("Aug", "08")
                sortKey = sortKey.Replace("Sep", "09")
                sortKey = sortKey.Replace("Oct", "10")
                sortKey = sortKey.Replace("Nov", "11")
                sortKey = sortKey.Replace("Dec", "12")
                ' Trace for "02 Jan 2006 15:04:05": dropping spaces and colons and mapping Jan
                ' gives "02012006150405". The reorder then yields "2006" & "0120" & "02" &
                ' "150405" = "2006012002150405". The middle part carries the month plus the first
                ' two year digits, so the keys still rise with the date.
                sortKey = sortKey.Substring(4, 4) & sortKey.Substring(2, 4) & sortKey.Substring(0, 2) & sortKey.Substring(8)
                System.Console.WriteLine(sortKey)
                ' Assigning the Integer t into the String array stores its text form, which
                ' Integer.Parse reads back when the output is assembled.
                serializedDate(0, t) = t
                serializedDate(1, t) = sortKey
                serializedDate(2, t) = ayDate1.Item(t)
            Next

            ''ここでシリアライズした値をさらに処理しやすくする
            ReDim date11(ayDate1.Count - 1)
            For i = 0 To ayDate1.Count - 1
                date11(i) = Long.Parse(serializedDate(1, i))
            Next
            ' This sort is ascending. When configdata(25) is 0 (ascending menu item unchecked),
            ' the array is reversed so the newest item comes first.
            Array.Sort(date11)

            If configdata(25) = 0 Then
                Array.Reverse(date11)
            End If

            ' 配列を作成
            ayArr = New ArrayList
            ' 配列に要素を代入
            For c = 0 To ayDate1.Count - 1
                For t = 0 To ayDate1.Count - 1
                    If date11(c) = serializedDate(1, t) And ayArr.IndexOf(serializedDate(0, t)) = -1 Then
                        ayArr.Add(serializedDate(0, t))
                    End If
                Next
            Next
            naichu = ""
            For t = 0 To (ayDate1.Count - 1)
                ' ayArr holds item indexes in display order; each index is mapped back to its text
                ' in row 2.
                naichu = naichu & vbCrLf & serializedDate(2, Integer.Parse(ayArr(t)))
            Next
            ' naichu starts as "" and each entry is prefixed with vbCrLf, so these two characters
            ' are that first CR LF.
            naichu = naichu.Remove(0, 2) 'とりあえず、頭の改行2つをカット

            Form2.phrasei = naichu
            Form2.phraseInsert()
        Catch ex As Exception
            MessageBox.Show("RSS取得中に何かエラーが発生しました。" & vbCrLf & "RSSの取得先URLが正しいか、現時点でも存在するURLか、確認して下さい。" & vbCrLf & "（「機能(T)」⇒「RSSを追加・削除する」よりRSS取得先を確認可能です）" & vbCrLf & vbCrLf & "＜エラーメッセージ＞" & vbCrLf & ex.Message, "情報", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
        ' This line sits outside the Try, so it runs after success and after the error box.
        Me.Enabled = True

    End Sub

    ''' <summary>
    ''' Opens data\rss.txt under the application folder with the program the shell associates with
    ''' that file type.
    ''' </summary>
    Private Sub RSSを追加削除するToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles RSSを追加削除するToolStripMenuItem.Click
        System.Diagnostics.Process.Start(My.Application.Info.DirectoryPath & "\" & "data\rss.txt")
    End Sub

    ''' <summary>
    ''' Checked means ascending: configdata(25) becomes 1, which keeps newsTimeLine from reversing
    ''' its sort.
    ''' </summary>
    Private Sub 昇順でRSSを取得するToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles 昇順でRSSを取得するToolStripMenuItem.Click
        If 昇順でRSSを取得するToolStripMenuItem.Checked = True Then
            昇順でRSSを取得するToolStripMenuItem.Checked = False
            configdata(25) = 0
        Else
            昇順でRSSを取得するToolStripMenuItem.Checked = True
            configdata(25) = 1
        End If

    End Sub

    ''' <summary>
    ''' Checking sets configdata(26) to 1, which both RSS routines test in order to leave out each
    ''' item's link.
    ''' </summary>
    Private Sub URLを表示しないToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles URLを表示しないToolStripMenuItem.Click
        If URLを表示しないToolStripMenuItem.Checked = True Then
            URLを表示しないToolStripMenuItem.Checked = False
            configdata(26) = 0
        Else
            URLを表示しないToolStripMenuItem.Checked = True
            configdata(26) = 1
        End If
    End Sub

    ''' <summary>
    ''' This handler only records the choice in configdata(30); nothing in this file reads it.
    ''' </summary>
    Private Sub バックアップを保存するToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles バックアップを保存するToolStripMenuItem.Click
        If バックアップを保存するToolStripMenuItem.Checked = True Then
            バックアップを保存するToolStripMenuItem.Checked = False
            configdata(30) = 0
        Else
            バックアップを保存するToolStripMenuItem.Checked = True
            configdata(30) = 1
        End If
    End Sub

    ''' <summary>
    ''' Checking sets configdata(31) to 1 and hides the RSS, game and Twitter related controls.
    ''' Unchecking shows the RSS buttons, RSS menu items and the two separators again; the other
    ''' items hidden here are not made visible again by this handler.
    ''' </summary>
    Private Sub ビジネスモードToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ビジネスモードToolStripMenuItem.Click
        If ビジネスモードToolStripMenuItem.Checked = True Then
            ビジネスモードToolStripMenuItem.Checked = False
            configdata(31) = 0

            ToolStripButton27.Visible = True
            ToolStripButton28.Visible = True
            RSSを追加削除するToolStripMenuItem.Visible = True
            昇順でRSSを取得するToolStripMenuItem.Visible = True
            URLを表示しないToolStripMenuItem.Visible = True
            ToolStripSeparator11.Visible = True
            ToolStripSeparator14.Visible = True
        Else
            ビジネスモードToolStripMenuItem.Checked = True
            configdata(31) = 1

            ToolStripButton23.Visible = False
            ToolStripButton24.Visible = False
            ToolStripButton25.Visible = False
            ToolStripComboBox2.Visible = False
            ToolStripButton27.Visible = False
            ToolStripButton28.Visible = False
            ゲームで遊ぶToolStripMenuItem.Visible = False
            昇順でTLを取得するToolStripMenuItem.Visible = False
            取得したTLの内新規のもののみ表示ToolStripMenuItem.Visible = False
            Twitterの連携を解除するToolStripMenuItem.Visible = False
            RSSを追加削除するToolStripMenuItem.Visible = False
            昇順でRSSを取得するToolStripMenuItem.Visible = False
            URLを表示しないToolStripMenuItem.Visible = False
            ToolStripSeparator11.Visible = False
            ToolStripSeparator14.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' With no selection, every CR LF in the whole text is removed in place. With a selection, the
    ''' joined selection is sent through Form2.phraseInsert instead.
    ''' </summary>
    Private Sub 改行を全て解除するToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles 改行を全て解除するToolStripMenuItem.Click
        If TextBox1.SelectedText.Length = 0 Then
            TextBox1.Text = TextBox1.Text.Replace(vbCrLf, "")
            Exit Sub
        End If

        Form2.phrasei = TextBox1.SelectedText.Replace(vbCrLf, "")
        ' When cbKeiyudeInsert reads "0", the selected text is emptied before phraseInsert runs.
        If cbKeiyudeInsert.Text = "0" Then
            TextBox1.SelectedText = ""
        End If
        Form2.phraseInsert()
    End Sub

    Private Sub バイト毎に改行ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles バイト毎に改行ToolStripMenuItem.Click
        Call byteGotoNiKaigyo(128)
    End Sub

    Private Sub バイト毎に改行ToolStripMenuItem1_Click(sender As System.Object, e As System.EventArgs) Handles バイト毎に改行ToolStripMenuItem1.Click
        Call byteGotoNiKaigyo(256)
    End Sub

    ''' <summary>
    ''' Rewraps text so that each line holds about nanByte bytes as counted in code page 932
    ''' (Shift_JIS). It works on the selection if there is one, otherwise on the whole text, after
    ''' removing the existing CR LF breaks.
    ''' </summary>
    Public Sub byteGotoNiKaigyo(ByVal nanByte As Integer)
        Dim naicho As String
        Dim byteTemp As Integer
        Dim buf As String
        Dim i As Integer
        Dim outputstr As String
        Label1.Text = "レイアウトを、" & nanByte.ToString & "バイト毎に改行したものに変更します。" & nanByte.ToString & "バイト目に2バイト文字がある場合はレイアウトが若干崩れます。"
        If TextBox1.SelectedText.Length >= 1 Then
            naicho = TextBox1.SelectedText.Replace(vbCrLf, "") 'ここだけ保存に備え、既存の改行を削除する
        Else
            naicho = TextBox1.Text.Replace(vbCrLf, "") 'ここだけ保存に備え、既存の改行を削除する
        End If

        i = 0
        outputstr = ""
        Try
            While (naicho.Length > 0)
                If naicho.Length <> 1 Then
                    ' buf takes the first remaining character, which is then removed from naicho.
                    buf = naicho.Remove(1)
                Else
                    buf = naicho
                End If
                naicho = naicho.Remove(0, 1)
                ' Each character is measured on its own: a single-byte character adds 1 and a
                ' double-byte character adds 2. Any other count leaves i unchanged.
                byteTemp = System.Text.Encoding.GetEncoding(932).GetByteCount(buf)
                If byteTemp = 1 Then
                    i = i + 1
                ElseIf byteTemp = 2 Then
                    i = i + 2
                End If
                outputstr = outputstr & buf
                ' The break goes after the character that reaches or passes nanByte. With nanByte
                ' 128, 128 single-byte characters make a 128-byte line. 127 single-byte characters
                ' followed by a double-byte one make 129 bytes, the case the label text warns
                ' about.
                If i >= nanByte Then
                    outputstr = outputstr & vbCrLf
                    i = 0
                End If
            End While
        Catch ex As Exception
        End Try

        ' With a selection the result goes through Form2.phraseInsert; otherwise it replaces all
        ' of TextBox1.
        If TextBox1.SelectedText.Length >= 1 Then
            Form2.phrasei = outputstr
            Form2.phraseInsert()
        Else
            TextBox1.Text = outputstr
        End If
    End Sub

    Private Sub ToolStripButton29_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton29.Click
        Call kaasoruWoSaishoni()
    End Sub

    ''' <summary>
    ''' Places the caret at the start with an empty selection and scrolls it into view;
    ''' kaasoruWoSaigoni does the same at the end of the text.
    ''' </summary>
    Public Sub kaasoruWoSaishoni()
        TextBox1.Select(0, 0)
        TextBox1.ScrollToCaret()
    End Sub

    Public Sub kaasoruWoSaigoni()
        TextBox1.Select(TextBox1.Text.Length, 0)
        TextBox1.ScrollToCaret()
    End Sub

    Private Sub フレーズテンプレートを全消去ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles フレーズテンプレートを全消去ToolStripMenuItem.Click
        ' The second button, No, is the default. Only Yes clears anything; No and Cancel do
        ' nothing.
        Dim ret As DialogResult = MessageBox.Show("一行／複数行テンプレートを全て消去し、まっさらな状態にします。" + vbCrLf + "復元はできません。本当によろしいですか？", "確認", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button2)
        If ret = DialogResult.Yes Then
            Call txtNiHozon("text\phrase1", "")
            Call txtNiHozon("text\phrase2", "")

            ' Empties tp1 through tpN, where N comes from configdata(8); a count below 1 empties
            ' none.
            For t = 1 To CInt(configdata(8))
                Call txtNiHozon("text\tp" & t.ToString, "")
            Next

            ' labelname is called twice, with labelrenewal set to 1 and then to 2.
            labelrenewal = 1
            labelname()
            labelrenewal = 2
            labelname()
        ElseIf ret = DialogResult.No Then
        Else
        End If
    End Sub

    Private Sub 戻るToolStripMenuItem1_Click(sender As System.Object, e As System.EventArgs) Handles 戻るToolStripMenuItem1.Click
        Undo()
    End Sub

    Private Sub 進むToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles 進むToolStripMenuItem.Click
        Redo()
    End Sub

    Private Sub ToolStripButton32_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton32.Click
        ' wd and ht are the working area's width and height. The main window takes the left
        ' half, Form3 the third quarter and Form2 the last quarter. On a 1920-wide area that is
        ' widths of 960, 480 and 480 at x = 0, 960 and 1440.
        Dim ht = System.Windows.Forms.Screen.PrimaryScreen.WorkingArea.Height
        Dim wd = System.Windows.Forms.Screen.PrimaryScreen.WorkingArea.Width

        ' template.Text and phrase.Text act as shown flags. "0" shows the window once and sets the
        ' flag to "1"; after that the window is only restored if minimized.
        If template.Text = "0" Then
            ' An owned form stays above its owner, so with this option checked the sub window
            ' cannot fall behind the main window.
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
            If Form3.WindowState = System.Windows.Forms.FormWindowState.Minimized Then
                Form3.WindowState = System.Windows.Forms.FormWindowState.Normal
            End If
        End If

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
            If Form2.WindowState = System.Windows.Forms.FormWindowState.Minimized Then
                Form2.WindowState = System.Windows.Forms.FormWindowState.Normal
            End If
            ' phraseTab.Text must hold an integer tab index, because Integer.Parse throws
            ' otherwise and nothing here catches it.
            Form2.TabControl1.SelectedIndex = Integer.Parse(phraseTab.Text)
        End If

        ' Under Option Strict Off, the Double results of / are converted to Integer with banker's
        ' rounding. A width of 1365 gives 682.5 → 682 and 341.25 → 341.
        Me.Size = New System.Drawing.Size(wd / 2, ht)
        Form2.Size = New System.Drawing.Size(wd / 4, ht)
        Form3.Size = New System.Drawing.Size(wd / 4, ht)

        Me.Location = New Point(0, 0)
        Form3.Location = New Point(wd / 2, 0)
        Form2.Location = New Point(wd * 0.75, 0)

        TextBox1.Focus()

    End Sub

    Private Sub マニュアルを見る作者サイトへToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles マニュアルを見る作者サイトへToolStripMenuItem.Click
        ' Shows an error box and exits unless configdata(19) holds exactly this text.
        If Not (configdata(19) = "2521") Then
            MessageBox.Show("この機能は制限されています。", "確認", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        System.Diagnostics.Process.Start("http://manual.example/index.html")
    End Sub

    Private Sub ToolStripTextBox3_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripTextBox3.Click
        ToolStripTextBox3.SelectAll()
    End Sub

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        f2()
    End Sub

    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click
        f3()
    End Sub

    Private Sub 指定したバイト毎に改行ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles 指定したバイト毎に改行ToolStripMenuItem.Click
        ' While the main window is top-most, it is lowered for the duration of the modal dialog,
        ' which is made top-most instead so it appears above. The setting is restored after the
        ' dialog closes. Dispose is called because a form shown with ShowDialog is not disposed
        ' when it closes.
        Dim frm9 As New Form9
        If メインウィンドウを前面表示ToolStripMenuItem.Checked = True Then
            Me.TopMost = False
            frm9.TopMost = True
        End If
        frm9.ShowDialog()
        frm9.Dispose()
        If メインウィンドウを前面表示ToolStripMenuItem.Checked = True Then
            Me.TopMost = True
        End If
    End Sub

    Private Sub 行ごとに改行ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles 行ごとに改行ToolStripMenuItem.Click
        ' Uses the same TopMost hand-off and disposal as the Form9 dialog.
        Dim frm14 As New Form14
        If メインウィンドウを前面表示ToolStripMenuItem.Checked = True Then
            Me.TopMost = False
            frm14.TopMost = True
        End If
        frm14.ShowDialog()
        frm14.Dispose()
        If メインウィンドウを前面表示ToolStripMenuItem.Checked = True Then
            Me.TopMost = True
        End If
    End Sub

    Private Sub 指定した文字列のあとで改行ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles 指定した文字列のあとで改行ToolStripMenuItem.Click
        ' Uses the same TopMost hand-off and disposal as the Form9 dialog.
        Dim frm10 As New Form10
        If メインウィンドウを前面表示ToolStripMenuItem.Checked = True Then
            Me.TopMost = False
            frm10.TopMost = True
        End If
        frm10.ShowDialog()
        frm10.Dispose()
        If メインウィンドウを前面表示ToolStripMenuItem.Checked = True Then
            Me.TopMost = True
        End If
    End Sub

    Private Sub Button3_Click_1(sender As System.Object, e As System.EventArgs) Handles Button3.Click
        CopyRuZoh()
    End Sub

    Private Sub 詫太郎2をもう一個開くToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles 詫太郎2をもう一個開くToolStripMenuItem.Click
        Call wabiMouikkoOpen()
    End Sub

    Private Sub ToolStripButton35_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton35.Click
        Call wabiMouikkoOpen()
    End Sub

    ''' <summary>
    ''' Starts another process from Syvebex.exe in the application folder, taking the separator from
    ''' Path.DirectorySeparatorChar.
    ''' </summary>
    Private Sub wabiMouikkoOpen()
        System.Diagnostics.Process.Start(My.Application.Info.DirectoryPath & IO.Path.DirectorySeparatorChar & "Syvebex.exe")
    End Sub

    Private Sub どこかに保存ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles どこかに保存ToolStripMenuItem.Click
        If TextBox1.SelectedText = "" Then
            MessageBox.Show("保存したいテキストが選択されていません。" + vbCrLf + "保存したい部分をドラッグしてボタンを押して下さい。", "確認", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        ' The file is read before it is rewritten so the new entry can be placed first.
        ' text\dokoka.txt has to exist, since StreamReader opens it directly.
        Dim sr As New System.IO.StreamReader(My.Application.Info.DirectoryPath & "\" & "text\dokoka.txt", System.Text.Encoding.GetEncoding("shift_jis"))
        Dim dokoka As String = sr.ReadToEnd()
        sr.Close()

        Dim sw As New System.IO.StreamWriter(My.Application.Info.DirectoryPath & "\" & "text\dokoka.txt", False, System.Text.Encoding.GetEncoding("shift_jis"))
        ' Each entry is a "(timestamp)" line in the current culture's default format, then the
        ' selected text and a blank line, followed by all earlier content, so the newest entry
        ' ends up at the top.
        sw.Write("(" & System.DateTime.Now.ToString & ")" & vbCrLf & TextBox1.SelectedText & vbCrLf & vbCrLf & dokoka)
        sw.Close()
    End Sub

    Private Sub どこかに保存した内容を見るToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles どこかに保存した内容を見るToolStripMenuItem.Click
        System.Diagnostics.Process.Start(My.Application.Info.DirectoryPath & "\" & "text\dokoka.txt")
    End Sub

    Private Sub テキスト縮小ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles テキスト縮小ToolStripMenuItem.Click
        Call TextSizeDown()
    End Sub

    Private Sub テキスト拡大ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles テキスト拡大ToolStripMenuItem.Click
        Call TextSizeUp()
    End Sub

    Private Sub ToolStripTextBox1_Enter(sender As System.Object, e As System.EventArgs) Handles ToolStripTextBox1.Enter
        ' A focused toolbar text box gets a light blue background, and its Leave handler resets it
        ' to the system window color.
        ToolStripTextBox1.BackColor = Color.FromArgb(223, 239, 255)
    End Sub

    Private Sub ToolStripTextBox1_Leave(sender As System.Object, e As System.EventArgs) Handles ToolStripTextBox1.Leave
        ToolStripTextBox1.BackColor = SystemColors.Window
    End Sub

    Private Sub ToolStripTextBox2_Enter(sender As System.Object, e As System.EventArgs) Handles ToolStripTextBox2.Enter
        ToolStripTextBox2.BackColor = Color.FromArgb(223, 239, 255)
    End Sub

    Private Sub ToolStripTextBox2_Leave(sender As System.Object, e As System.EventArgs) Handles ToolStripTextBox2.Leave
        ToolStripTextBox2.BackColor = SystemColors.Window
    End Sub

    Private Sub ToolStripTextBox3_Enter(sender As System.Object, e As System.EventArgs) Handles ToolStripTextBox3.Enter
        ToolStripTextBox3.BackColor = Color.FromArgb(223, 239, 255)
    End Sub

    Private Sub ToolStripTextBox3_Leave(sender As System.Object, e As System.EventArgs) Handles ToolStripTextBox3.Leave
        ToolStripTextBox3.BackColor = SystemColors.Window
    End Sub

    Private Sub バックアップをクリアするToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles バックアップをクリアするToolStripMenuItem.Click
        ' Only Yes empties data\backup1 and data\backup2; No and Cancel leave them untouched.
        Dim ret As DialogResult = MessageBox.Show("今までのバックアップ①②を全て消去し、まっさらな状態にします。" + vbCrLf + "復元はできません。本当によろしいですか？", "確認", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button2)
        If ret = DialogResult.Yes Then
            Call txtNiHozon("data\backup1", "")
            Call txtNiHozon("data\backup2", "")
        ElseIf ret = DialogResult.No Then
        Else
        End If
    End Sub

    Private Sub 行先頭からバイト削除ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles 行先頭からバイト削除ToolStripMenuItem.Click
        Dim frm11 As New Form11
        If メインウィンドウを前面表示ToolStripMenuItem.Checked = True Then
            Me.TopMost = False
            frm11.TopMost = True
        End If
        frm11.ShowDialog()
        frm11.Dispose()
        If メインウィンドウを前面表示ToolStripMenuItem.Checked = True Then
            Me.TopMost = True
        End If
    End Sub

    Private Sub 行先頭に文字を追加ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles 行先頭に文字を追加ToolStripMenuItem.Click
        Dim frm12 As New Form12
        If メインウィンドウを前面表示ToolStripMenuItem.Checked = True Then
            Me.TopMost = False
            frm12.TopMost = True
        End If
        frm12.ShowDialog()
        frm12.Dispose()
        If メインウィンドウを前面表示ToolStripMenuItem.Checked = True Then
            Me.TopMost = True
        End If
    End Sub

    Private Sub 引き出しをクリアするToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles 引き出しをクリアするToolStripMenuItem.Click
        ' As with the other clear commands, only Yes empties text\dokoka.
        Dim ret As DialogResult = MessageBox.Show("引き出しの内容を全て消去し、まっさらな状態にします。" + vbCrLf + "復元はできません。本当によろしいですか？", "確認", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button2)
        If ret = DialogResult.Yes Then
            Call txtNiHozon("text\dokoka", "")
        ElseIf ret = DialogResult.No Then
        Else
        End If
    End Sub

    Private Sub 大文字に変換ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles 大文字に変換ToolStripMenuItem.Click
        Call OmojiKomoji(0)
    End Sub

    Private Sub 小文字に変換ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles 小文字に変換ToolStripMenuItem.Click
        Call OmojiKomoji(1)
    End Sub

    ''' <summary>
    ''' A kind of 0 converts to upper case and any other value to lower case, using the current
    ''' culture's rules. A selection goes through Form2.phraseInsert; otherwise the whole text is
    ''' replaced and the caret is moved to the end.
    ''' </summary>
    Public Sub OmojiKomoji(ByVal oomojiKomojiKbn As Integer)
        Dim kakutei As String

        If TextBox1.SelectedText.Length >= 1 Then
            kakutei = TextBox1.SelectedText
        Else
            kakutei = TextBox1.Text
        End If

        If oomojiKomojiKbn = 0 Then
            kakutei = kakutei.ToUpper
        Else
            kakutei = kakutei.ToLower
        End If

        If TextBox1.SelectedText.Length >= 1 Then
            Form2.phrasei = kakutei
            Form2.phraseInsert()
        Else
            TextBox1.Text = kakutei
            TextBox1.Select(TextBox1.Text.Length, 0)
            TextBox1.ScrollToCaret()
        End If
    End Sub

    Private Sub ToolStripButton34_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton34.Click
        Call IsMainWinTopMost()
    End Sub

    Private Sub 全角英数字半角英数字ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles 全角英数字半角英数字ToolStripMenuItem.Click
        Call ZenkakuHankaku(0)
    End Sub

    Private Sub 半角英数字全角英数字ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles 半角英数字全角英数字ToolStripMenuItem.Click
        Call ZenkakuHankaku(1)
    End Sub

End Class
