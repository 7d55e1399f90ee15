' Builds the main editor window at startup. The constructor fills the toolbar lists and stops the
' program when the INI file is missing. It then loads every setting into configdata by fixed
' position and reads the marker, RSS and history files from the data folder. Next it applies the
' settings to fonts, menus, window geometry, splitters and colours, and finally loads start.txt on
' a first launch or opens the file or mode number given on the command line. The Shown handler
' runs after the constructor and starts f2 or f3 when that argument set modeFLG. rirekiTsukuru
' turns fileOpenHistory into the open menu and the grid's first column, GetIni and PutIni wrap the
' private-profile calls, and IsPointOnScreen vets the saved window position.
Imports System.IO
Imports System.IO.File
Imports System.Text
Imports System.Data.SqlTypes
Imports System.Runtime.InteropServices.ComTypes

Partial Public Class Form1
    Inherits Form

    Dim closecheck As String = ""
    Public configdata As New ArrayList
    ''' <summary>
    ''' Point sizes indexed by the fontSize setting, in the same order as the sixteen items added to
    ''' ToolStripComboBox1, so a combo index and an array index mean the same size; the default "4"
    ''' gives 12.
    ''' </summary>
    Dim texthairetsu As Integer() = {8, 9, 10, 11, 12, 14, 16, 18, 20, 22, 24, 26, 28, 36, 48, 72}
    ''' <summary>
    ''' Counts offered in ToolStripComboBox2; the timeline setting at configdata(18) is an index
    ''' into this list, so the default 3 selects 30.
    ''' </summary>
    Dim timelineKensuu As Integer() = {1, 5, 10, 30, 50, 100}

    Dim openedfilepath As String = ""   '/開いたファイルのパスを保存
    Dim defoname As String = ""         '/デフォルトのタイトル
    Dim ichibansaisho As String = ""    '/ファイルを開いた時点での中身
    Dim ichibansaigo As String = ""     '/内容を保存した時点での中身
    Dim sakkinoTweet As String = ""     '/直近の投稿が失敗した時に保存しておくところ　それを含め、ここの値は最後に成功した投稿を示す
    Dim wabiTxtDefo As String = "WabiScriptEditorへようこそ！このツールは、あなたの日曜プログラミングをちょこっと快適にするテキストエディタです。" '/wabi.txtのデフォルトな中身
    Dim mostNewTweet As Date = Date.Parse("1991/09/14 00:00:00")  '/最後に取得した投稿の日時
    Dim fileOpenHistory As New ArrayList  '/直近に開いたファイル名を保存しておくところ
    Dim RSSTest As String = ""
    Dim rssNews As New ArrayList    '/RSSニュースのURLを保存しておくところ”data\rss.txt”から読みだします
    Public selectedCellNoPH As Integer = 0     '/PHの選択された行
    Public selectedCellNoTP As Integer = 0     '/TPの選択された行
    ''' <summary>
    ''' Built from the program folder; the constructor ends the program when this file does not
    ''' exist.
    ''' </summary>
    Dim iniFilePath As String = My.Application.Info.DirectoryPath & "\data\config1.ini"  '/初期化ファイル「config1.ini」のフルパスを示す変数iniFilePathを設定、初期化ファイルのフルパスを代入
    Public modeFLG As Integer
    Dim SHIKAKU As String = "■"        '/SHIKAKU.txtの中身が入る(しかくいやつ)
    Dim shikakuKensakuFLG As Integer = 0
    Dim saishomoji As String = ""
    Dim colNo As String = "         "   'コラム用のカーソル番号(日曜プログラミング表の一番左の列となる、白黒で思考する用)
    ''' <summary>
    ''' VB array bounds are upper limits, so this holds 16 items by 4 slots, indexes 0 to 15 and 0
    ''' to 3.
    ''' </summary>
    Dim textZahyo(15, 3) As Integer '/[項目,0:開始,1:開始行番号,2:終了,3:終了行番号]
    Dim memoriIkutsuMade As Integer = 300   '/管理するアンドゥの数　日曜プログラミング表用

    'Ctrl+Aで全選択
    Private Sub TextBox1_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox1.KeyDown
        If e.KeyCode = Keys.A AndAlso e.Control Then
            CType(sender, TextBox).SelectAll()
        End If
    End Sub

    'Ctrl+Sで上書き保存
    Private Sub TextBox1_KeyDown2(sender As Object, e As KeyEventArgs) Handles TextBox1.KeyDown
        ' Both KeyDown handlers are attached to the same event and run for every key, each
        ' reacting only to its own Control combination.
        If e.KeyCode = Keys.S AndAlso e.Control Then
            uwagakihozon()
        End If
    End Sub

    '起動
    Private Sub StartWSE(sender As System.Object, e As System.EventArgs) Handles Me.Shown
        TextBox1.Focus()
        ' Shown fires after the constructor, so modeFLG already holds any mode number read from
        ' the command line.
        If modeFLG = 2 Then
            f2()
        ElseIf modeFLG = 3 Then
            f3()
        End If
    End Sub
#Region "フォームを開いた時の処理"
    ''' <summary>
    ''' InitializeComponent must come first because everything below touches designer controls, and
    ''' configdata must be filled before the section that applies it, since that section reads it by
    ''' position.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        ' Mono sizes a toolbar text box by its text and ignores its Size; a minimum width keeps
        ' the designer's 100.
        ToolStripTextBox1.TextBox.MinimumSize = New Size(100, 0)
        ToolStripTextBox2.TextBox.MinimumSize = New Size(100, 0)

        '文字サイズ
        ToolStripComboBox1.Items.Add("8")
        ToolStripComboBox1.Items.Add("9")
        ToolStripComboBox1.Items.Add("10")
        ToolStripComboBox1.Items.Add("11")
        ToolStripComboBox1.Items.Add("12")
        ToolStripComboBox1.Items.Add("14")
        ToolStripComboBox1.Items.Add("16")
        ToolStripComboBox1.Items.Add("18")
        ToolStripComboBox1.Items.Add("20")
        ToolStripComboBox1.Items.Add("22")
        ToolStripComboBox1.Items.Add("24")
        ToolStripComboBox1.Items.Add("26")
        ToolStripComboBox1.Items.Add("28")
        ToolStripComboBox1.Items.Add("36")
        ToolStripComboBox1.Items.Add("48")
        ToolStripComboBox1.Items.Add("72")
        '【Twitter】取得件数
        ToolStripComboBox2.Items.Add(timelineKensuu(0).ToString)
        ToolStripComboBox2.Items.Add(timelineKensuu(1).ToString)
        ToolStripComboBox2.Items.Add(timelineKensuu(2).ToString)
        ToolStripComboBox2.Items.Add(timelineKensuu(3).ToString)
        ToolStripComboBox2.Items.Add(timelineKensuu(4).ToString)
        ToolStripComboBox2.Items.Add(timelineKensuu(5).ToString)

        'iniファイルの存在をチェック
        If File.Exists(iniFilePath) Then
            '問題なし
        Else
            MessageBox.Show("INIファイルが既定の場所にありません！" & vbCrLf & "(既定の場所→" & iniFilePath & ")", "起動エラー！", MessageBoxButtons.OK, MessageBoxIcon.Information)
            ' Close does not leave the constructor, so the program ends here.
            Me.Close()
            End
        End If

        'iniファイルから設定読込
        configdata.Add(GetIni("MAIN", "fontSize", "4", iniFilePath))            '0
        configdata.Add(GetIni("MAIN", "textCheck", "1", iniFilePath))           '1
        configdata.Add(GetIni("MAIN", "textWrapping", "0", iniFilePath))        '2
        configdata.Add(GetIni("MAIN", "charaCode", "Shift_JIS", iniFilePath))   '3
        configdata.Add(GetIni("MAIN", "formXs", "", iniFilePath))               '4
        configdata.Add(GetIni("MAIN", "formYs", "", iniFilePath))               '5
        configdata.Add(GetIni("MAIN", "formXc", "", iniFilePath))               '6
        configdata.Add(GetIni("MAIN", "formYc", "", iniFilePath))               '7 
        configdata.Add(GetIni("MAIN", "template", "40", iniFilePath))           '8
        configdata.Add(GetIni("MAIN", "shortcutPhrase", "<BR>", iniFilePath))   '9
        configdata.Add(GetIni("MAIN", "selectedTab", "0", iniFilePath))         '10 
        configdata.Add(GetIni("MAIN", "clipboard", "1", iniFilePath))           '11
        configdata.Add(GetIni("MAIN", "frontDisplay", "1", iniFilePath))        '12
        configdata.Add(GetIni("MAIN", "focus", "1", iniFilePath))               '13
        configdata.Add(GetIni("MAIN", "font", "ＭＳ ゴシック", iniFilePath))        '14
        configdata.Add(GetIni("MAIN", "screenColor", "0", iniFilePath))         '15
        configdata.Add(GetIni("MAIN", "tokensAccessToken", "NOTHING", iniFilePath))         '16
        configdata.Add(GetIni("MAIN", "tokensAccessTokenSecret", "NOTHING", iniFilePath))   '17
        configdata.Add(GetIni("MAIN", "timeline", "3", iniFilePath))                         '18
        configdata.Add(GetIni("MAIN", "authenticationCode", "", iniFilePath))     '19　使いまわし　本来ためておくやつ ↑ は一時的にしか使えず
        configdata.Add(GetIni("MAIN", "count", "1", iniFilePath))                 '20　回数保存用(このカウントをステータスバーに表示する、自分への承認状況みたいなものにする、処理終了とか蓄積データ数とか)
        configdata.Add(GetIni("MAIN", "twiASC", "1", iniFilePath))               '21 TLを昇順で(投稿が新しい方が下)取得する
        configdata.Add(GetIni("MAIN", "twiNew", "0", iniFilePath))               '22 新規ツイート(取得不可が新しい順のリストの中にある)のみ取得するしない　
        configdata.Add(GetIni("MAIN", "maximization", "0", iniFilePath))         '23 最大化するしない 
        configdata.Add(GetIni("MAIN", "InsertAndBR", "0", iniFilePath))          '24 挿入して改行
        configdata.Add(GetIni("MAIN", "rssDESC", "0", iniFilePath))              '25 昇順にする
        configdata.Add(GetIni("MAIN", "rssURL", "1", iniFilePath))               '26 URLを表示
        configdata.Add(GetIni("MAIN", "first", "0", iniFilePath))                '27 指定したファイルを開く
        configdata.Add(GetIni("MAIN", "brByte", "128", iniFilePath))             '28 改行バイト
        configdata.Add(GetIni("MAIN", "mainFrontDisplay", "0", iniFilePath))     '29 メインウィンドウを前面表示
        configdata.Add(GetIni("MAIN", "backup", "1", iniFilePath))               '30 バックアップを保存
        configdata.Add(GetIni("MAIN", "forBusiness", "0", iniFilePath))          '31 ビジネスモード
        configdata.Add(GetIni("MAIN", "kugiri1", "", iniFilePath))               '32 メインフォームのスプリッターの場所。
        configdata.Add(GetIni("MAIN", "kugiri2", "", iniFilePath))               '33 コマンドリファレンス内のスプリッターの場所
        configdata.Add(GetIni("MAIN", "historyBK", "20", iniFilePath))           '34 開いた履歴の数
        configdata.Add(GetIni("MAIN", "columns0", "200", iniFilePath))           '35 コマンドリファレンスの最初のカラムの幅
        configdata.Add(GetIni("MAIN", "kugiriMode", "0", iniFilePath))           '36 ウィンドウをサブフォーム化するか
        configdata.Add(GetIni("MAIN", "fileHozonPath", "", iniFilePath))        '37
        ' Reads the same "font" key as position 14, so both positions hold the same name whenever
        ' the key exists; only their defaults differ.
        configdata.Add(GetIni("MAIN", "font", "MS Gothic", iniFilePath))         '38 直接テキストボックスに放り込める
        'SHIKAKU.txt を読込、ない場合も考慮せよ
        Try
            ' The whole file becomes the jump marker, including any trailing line break; if
            ' reading fails, the empty Catch keeps the "■" default.
            Using reader As StreamReader = New StreamReader(My.Application.Info.DirectoryPath & "\data\SHIKAKU.txt", Encoding.GetEncoding("Shift_JIS"))
                SHIKAKU = reader.ReadToEnd()
            End Using
        Catch ex As Exception
        End Try

        'メニュー周り、ファイル周り、RSS周りの設定をする
        F7F8前後のまでジャンプToolStripMenuItem.Text = "【F7】【F8】前後の「" & SHIKAKU & "」までジャンプ"    'F7【【F7】前後の「■」までジャンプ】に使用
        ToolStripStatusLabel5.Text = SHIKAKU & "の位置へジャンプ/"                                                '/シカク位置へジャンプ機能ボタンのテキストに
        Dim iPHP As String = ""                                             '/読込用一時変数
        ' ToolStripLabel1 still shows its designer text here, because the saved encoding is copied
        ' into it only later; both branches read with Shift_JIS. There is no Try, so a missing
        ' rss.txt throws out of the constructor.
        If ToolStripLabel1.Text = "Shift_JIS" Then
            Using reader As StreamReader = New StreamReader(My.Application.Info.DirectoryPath & "\data\rss.txt", Encoding.GetEncoding("Shift_JIS"))
                iPHP = reader.ReadLine()
                ' ReadLine returns Nothing only at end of file, so blank lines are kept as empty
                ' entries.
                Do Until iPHP Is Nothing
                    rssNews.Add(iPHP)
                    iPHP = reader.ReadLine()
                Loop
            End Using
        Else
            Using reader As StreamReader = New StreamReader(My.Application.Info.DirectoryPath & "\data\rss.txt", Encoding.GetEncoding("Shift_JIS"))
                iPHP = reader.ReadLine()
                Do Until iPHP Is Nothing
                    rssNews.Add(iPHP)
                    iPHP = reader.ReadLine()
                Loop
            End Using
        End If

        '/開いた履歴:History.txtを読み込む
        Dim iPFOH As String = ""
        If ToolStripLabel1.Text = "Shift_JIS" Then
            ' Same pattern as the RSS read, with no Try either, so history.txt must exist.
            Using reader As StreamReader = New StreamReader(My.Application.Info.DirectoryPath & "\data\history.txt", Encoding.GetEncoding("Shift_JIS"))
                iPFOH = reader.ReadLine()
                Do Until iPFOH Is Nothing
                    fileOpenHistory.Add(iPFOH)
                    iPFOH = reader.ReadLine()
                Loop
            End Using
        Else
            Using reader As StreamReader = New StreamReader(My.Application.Info.DirectoryPath & "\data\history.txt", Encoding.GetEncoding("Shift_JIS"))
                iPFOH = reader.ReadLine()
                Do Until iPFOH Is Nothing
                    fileOpenHistory.Add(iPFOH)
                    iPFOH = reader.ReadLine()
                Loop
            End Using
        End If

        ' Pads the history with empty strings up to the historyBK count; with the default 20 and 3
        ' lines read, 17 blanks are added. A longer history is left as is.
        If fileOpenHistory.Count < configdata(34) Then
            Do While fileOpenHistory.Count < configdata(34)
                fileOpenHistory.Add("")
            Loop
        End If

        ' Needs fileOpenHistory filled and padded above, because it indexes the list by position.
        rirekiTsukuru()

        'iniファイルの内容を反映させる
        textsize = CInt(configdata(0))
        TextBox1.Font = New Font(configdata(14).ToString, texthairetsu(textsize))
        ScTextBox1.Font = New Font(TextBox1.Font.FontFamily.Name, texthairetsu(textsize))
        TextBox3.Font = New Font(TextBox1.Font.FontFamily.Name, texthairetsu(textsize))
        ToolStripComboBox1.SelectedIndex = textsize

        If configdata(24) = 0 Then
            ToolStripButton26.Image = My.Resources.wtt29b
            ToolStripButton26.Text = "クリック：挿入して改行します"
        Else
            ToolStripButton26.Image = My.Resources.wtt29
            ToolStripButton26.Text = "クリック：挿入しても改行しません"
        End If

        ' Index into the list built from timelineKensuu; the default 3 selects 30 entries.
        ToolStripComboBox2.SelectedIndex = configdata(18) '/TL取得数

        If configdata(23) = 1 Then
            Me.WindowState = FormWindowState.Maximized
        End If

        'ステータスバー項目のフォントを設定
        ToolStripTextBox1.Font = New Font(configdata(14).ToString, 9)
        ToolStripComboBox1.Font = New Font(configdata(14).ToString, 9)
        ToolStripTextBox2.Font = New Font(configdata(14).ToString, 9)
        ScTextBox1.TextAlign = HorizontalAlignment.Right

        '入力チェックを反映
        If configdata(1) = 1 Then
            入力チェックを行うToolStripMenuItem.Checked = True
        Else
            入力チェックを行うToolStripMenuItem.Checked = False
        End If

        'テキストボックスの折り返し
        If configdata(2) = 1 Then
            テキストを右端で折り返すToolStripMenuItem.Checked = True
            TextBox1.WordWrap = True
        Else
            テキストを右端で折り返すToolStripMenuItem.Checked = False
            TextBox1.WordWrap = False
        End If

        'クリップボード挿入を反映
        cbKeiyudeInsert.Text = configdata(11)
        If configdata(11) = 1 Then
            クリップボード経由で挿入ToolStripMenuItem.Checked = True
        Else
            クリップボード経由で挿入ToolStripMenuItem.Checked = False
        End If

        If configdata(13) = 1 Then
            挿入後メインフォームにフォーカスを移すToolStripMenuItem.Checked = True
        Else
            挿入後メインフォームにフォーカスを移すToolStripMenuItem.Checked = False
        End If

        '昇順でTLを取得するメニューを反映
        If configdata(21) = 1 Then
            昇順でTLを取得するToolStripMenuItem.Checked = True
        Else
            昇順でTLを取得するToolStripMenuItem.Checked = False
        End If

        '新規のみ取得するメニューを反映
        If configdata(22) = 1 Then
            取得したTLの内新規のもののみ表示ToolStripMenuItem.Checked = True
        Else
            取得したTLの内新規のもののみ表示ToolStripMenuItem.Checked = False
        End If

        ' The encoding label is set only here, after the RSS and history reads that tested it.
        ToolStripLabel1.Text = configdata(3)
        ToolStripLabel6.Text = configdata(38)
        ' Re-creates both fonts from the name at position 38 while keeping the size chosen above;
        ' TextBox3 keeps the font from position 14.
        TextBox1.Font = New Font(ToolStripLabel6.Text, TextBox1.Font.Size)
        ScTextBox1.Font = New Font(ToolStripLabel6.Text, TextBox1.Font.Size)


        DataGridView1.Font = New Font(configdata(14).ToString, 9)

        '前回の位置へ
        If configdata(6) <> "" And configdata(7) <> "" Then
            If IsPointOnScreen(configdata(6), configdata(7)) Then
                Me.StartPosition = FormStartPosition.Manual
                Me.Location = New Point(configdata(6), configdata(7))
            End If
        End If

        '前回のサイズへ
        If configdata(4) <> "" And configdata(5) <> "" Then
            ' The saved size is applied without any screen check.
            Me.Size = New Size(configdata(4), configdata(5))
        End If

        'コマンドリファレンスの1列目の幅
        If configdata(35) <> "" Then
            DataGridView1.Columns(0).Width = configdata(35)
        End If

        '分割モードならボタンを表示(しないモード)
        If configdata(36) = "0" Then
            Button4.Visible = True
            SplitContainer1.IsSplitterFixed = True
            SplitContainer1.SplitterDistance = 25
            If configdata(32) = "" Then
                configdata(32) = 120
            End If
        Else
            Button4.Visible = False
            SplitContainer1.IsSplitterFixed = False
            If configdata(32) <> "" Then
                SplitContainer1.SplitterDistance = configdata(32)
            End If
        End If

        '前回のSplitContainer2の区切り位置へ
        If configdata(33) <> "" Then
            SplitContainer2.SplitterDistance = configdata(33)
        End If

        'TPの項目を追加フォームに反映
        tenpuresuu.Text = configdata(8) 'TP-14の右の枠に
        phraseTab.Text = configdata(10) 'TP-7に
        ToolStripTextBox2.Text = configdata(9) 'ステータスバーに

        'メインフォーム前面表示チェック
        If configdata(29) = 0 Then
            メインウィンドウを前面表示ToolStripMenuItem.Checked = False
            '/メインウィンドウを前面表示
            ToolStripButton34.Image = My.Resources.wtt37b
            ToolStripButton34.ToolTipText = "クリック⇒このウィンドウを最前面に表示させる" & vbCrLf & "(地味機能ですが、超便利機能だと思います。" & vbCrLf & " Windows11からは標準機能で任意のウィンドウを最前面表示できるみたいですが…)"
        Else
            メインウィンドウを前面表示ToolStripMenuItem.Checked = True
            ' Keeps the main window above other windows when the saved flag is on.
            Me.TopMost = True
            ToolStripButton34.Image = My.Resources.wtt37a
            ToolStripButton34.ToolTipText = "クリック⇒このウィンドウの最前面表示を解除する" & vbCrLf & "(地味機能ですが、超便利機能だと思います。" & vbCrLf & " Windows11からは標準機能で任意のウィンドウを最前面表示できるみたいですが…)"
        End If

        'サブウィンドウ全面表示チェック
        If configdata(12) = 0 Then
            サブウィンドウを全面表示ToolStripMenuItem.Checked = False
        Else
            サブウィンドウを全面表示ToolStripMenuItem.Checked = True
        End If

        'スクリーンカラーを合わせる
        If configdata(15) = 1 Then
            TextBox1.BackColor = Color.Black
            TextBox1.ForeColor = Color.FromArgb(0, 192, 0)
        ElseIf configdata(15) = 2 Then
            TextBox1.BackColor = Color.FromArgb(255, 255, 255)
            TextBox1.ForeColor = Color.FromArgb(224, 224, 224)
        End If

        'RSSの昇順に合わせる
        If configdata(25) = 0 Then
            昇順でRSSを取得するToolStripMenuItem.Checked = False
        Else
            昇順でRSSを取得するToolStripMenuItem.Checked = True
        End If

        'URLを表示 
        If configdata(26) = 0 Then
            URLを表示しないToolStripMenuItem.Checked = False
        Else
            URLを表示しないToolStripMenuItem.Checked = True
        End If

        'バックアップの有無に合わせる
        If configdata(30) = 0 Then
            バックアップを保存するToolStripMenuItem.Checked = False
        Else
            バックアップを保存するToolStripMenuItem.Checked = True
        End If

        'ビジネスモードを構成する
        If configdata(31) = 0 Then
            ビジネスモードToolStripMenuItem.Checked = False
        Else
            ビジネスモードToolStripMenuItem.Checked = True
            ' Business mode hides the timeline, game, RSS and related separator items; the menu
            ' check mark alone records the mode when it is off.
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

        'Label1を初期化する　Alt+W のC13、詳しくはPHに記述してある
        Label1.Text = wabiTxtDefo

        'デフォルトのタイトルを保存しておく
        defoname = Me.Text

        'ステータスバーの時計ON
        Timer1.Interval = 20
        Timer1.Start()

        'ビューアーのインスタンス生成とイベント設定を行います。
        viewer = New MyClipboardViewer(Me)
        AddHandler viewer.ClipboardHandler, AddressOf OnClipBoardChanged
        PreSetColNo()

        '最初に開くファイルを指定するイベントを起動
        If configdata(27) = 0 Then
            Try
                Dim fileReader2 As System.IO.StreamReader
                fileReader2 = New System.IO.StreamReader(My.Application.Info.DirectoryPath & "\data\start.txt", System.Text.Encoding.GetEncoding("Shift-JIS"))
                TextBox1.Text = fileReader2.ReadToEnd()
                fileReader2.Close()
                henkoCheck = TextBox1.Text
            Catch ex As Exception
            End Try
            TextBox1.SelectionStart = 0
            TextBox1.SelectionLength = 0
            Me.WindowState = FormWindowState.Maximized
            configdata(27) = 1
        End If
        '/ソフトウェアが開かれた時ファイルがドラッグされた場合、該当ファイルを開く
        Dim cmds As String()
        ' Element 0 is the program path, so a dropped file or a mode number arrives at index 1;
        ' any later arguments are ignored.
        cmds = System.Environment.GetCommandLineArgs
        If cmds.Length > 1 Then
            Console.WriteLine("次のファイルがドロップされました")

            Try
                ' CDbl of a path throws and the empty Catch falls through to opening it as a file.
                ' "2" or "3" sets modeFLG and skips file opening. Another number, such as "5", is
                ' tried as a file name.
                If CDbl(cmds(1)) = 2 Then
                    modeFLG = 2
                    GoTo oie
                ElseIf CDbl(cmds(1)) = 3 Then
                    modeFLG = 3
                    GoTo oie
                End If
            Catch ex As Exception

            End Try

            Try
                Dim fileReader2 As System.IO.StreamReader
                ' On success the text becomes the baseline in four fields and in the title and
                ' openedfilepath. On failure the message lists likely causes, including the valid
                ' mode numbers, and the editor is left as it was.
                fileReader2 = New System.IO.StreamReader(cmds(1), System.Text.Encoding.GetEncoding("shift_jis"))
                TextBox1.Text = fileReader2.ReadToEnd()
                TextBox1.SelectionStart = 0
                TextBox1.SelectionLength = 0
                fileReader2.Close()
                ' Undo history is cleared before the new text is recorded as the baseline, so an
                ' undo cannot return to the text shown before the file opened.
                ReUndoReset()
                ichibansaisho = TextBox1.Text
                ichibansaigo = TextBox1.Text
                hozonText = TextBox1.Text
                henkoCheck = TextBox1.Text
                Me.Text = cmds(1)
                openedfilepath = cmds(1)
            Catch ex As Exception
                MessageBox.Show("ファイルを開けませんでした。" & vbCrLf & "以下の原因が考えられます。" & vbCrLf & "・ファイル名を変更した" & vbCrLf & "・ファイルを別のところに移動した" & vbCrLf & "・引数の指定が異なる(2:一行テンプレ 3:複数行テンプレ です)", cmds(1), MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End Try
        Else
            Console.WriteLine("ドロップされたファイルはありませんでした")
        End If
oie:
        ' Template modes start hidden, minimised and out of the taskbar, and the Shown handler
        ' then runs f2 or f3.
        If modeFLG = 2 Or modeFLG = 3 Then
            Me.Visible = False '非表示
            Me.ShowInTaskbar = False 'タスクバーには表示しない
            Me.WindowState = FormWindowState.Minimized '最小化
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds both the Open submenu and the grid from fileOpenHistory, clearing each first, so
    ''' calling it again after the history changes leaves no duplicates.
    ''' </summary>
    Public Sub rirekiTsukuru()
        '開いた履歴からファイル名の一覧を読み取りツールバー項目追加をする
        開くToolStripMenuItem1.DropDownItems.Clear()
        Try
            Dim o As Integer = 0
            ' Only the first five history entries reach the menu, and blanks are skipped. With
            ' fewer than five entries, the out-of-range index is absorbed by the empty Catch,
            ' which simply ends the loop.
            Do
                If fileOpenHistory(o) <> "" Then
                    開くToolStripMenuItem1.DropDownItems.Add(fileOpenHistory(o).ToString, Nothing, AddressOf RirekiKaraHistory)
                End If
                o += 1
            Loop Until o = 5
        Catch ex As Exception
        End Try

        'コマンドリファレンスの左列にタイトルを追加
        DataGridView1.Rows.Clear()
        ' One row is added per history entry, blanks included, so row i always matches
        ' fileOpenHistory(i), which the DataGridView1(0, i) styling relies on.
        For i As Integer = 0 To fileOpenHistory.Count - 1
            'コマンドリファレンスの左列にタイトルを追加
            Dim consoSplit As String = ""

            If fileOpenHistory(i) <> "" Then
                Try
                    ' The file name is the text after the last folder separator, so "C:\a\b.txt" shows
                    ' as "b.txt". A value without a separator is shown whole.
                    consoSplit = fileOpenHistory(i).ToString.Remove(0, fileOpenHistory(i).LastIndexOf(IO.Path.DirectorySeparatorChar) + 1)
                Catch ex As Exception
                    consoSplit = ""
                End Try
            End If

            DataGridView1.Rows.Add(consoSplit)

            ' Blank entries and paths whose file no longer exists are greyed out; any non-blank
            ' entry gets the full path as its tooltip.
            If consoSplit = "" Then
                DataGridView1(0, i).Style.BackColor = Color.FromArgb(208, 208, 208)
            Else
                If System.IO.File.Exists(fileOpenHistory(i)) = False Then
                    DataGridView1(0, i).Style.BackColor = Color.FromArgb(208, 208, 208)
                End If
                DataGridView1(0, i).ToolTipText = fileOpenHistory(i)
            End If
        Next
    End Sub

#End Region

#Region "iniファイル関連(読み,書き)"
    'iniファイルを読む関数
    Public Function GetIni(ByVal ApName As String, ByVal KeyName As String, ByVal Defaults As String, ByVal Filename As String) As String
        ' The API fills a 255-space buffer and ends the text with Chr(0), so the result is
        ' everything before the first Chr(0). A missing key yields Defaults, and a longer value is
        ' cut to fit the buffer.
        Dim RetBuf As String
        RetBuf = Space(255)
        GetPrivateProfileString(ApName, KeyName, Defaults, RetBuf, Len(RetBuf), Filename)
        GetIni = Strings.Left(RetBuf, InStr(RetBuf, Chr(0)) - 1)
    End Function

    'iniファイルに書き込むサブルーチン
    Public Sub PutIni(ByVal ApName As String, ByVal KeyName As String, ByVal Param As String, ByVal Filename As String)
        ' Writes one key directly to the file; configdata is not updated, so callers must keep the
        ' two in step themselves.
        WritePrivateProfileString(ApName, KeyName, Param, Filename)
    End Sub

    ''' <summary>
    ''' Returns True when the point lies inside any screen. Otherwise it still returns True inside
    ''' the box from 0,0 to the largest right and bottom edges, so gaps between monitors count. With
    ''' screens spanning 0–1920×1080 and 1920–3840×1440, the point (100,1200) fails the first test
    ''' but passes the second. Negative coordinates pass only through the first test.
    ''' </summary>
    Public Function IsPointOnScreen(ByVal x As Integer, ByVal y As Integer) As Boolean
        Dim scrns() As Screen = Screen.AllScreens
        Dim maxX, maxY As Integer
        maxX = 0
        maxY = 0
        For Each scrn As Screen In scrns
            Dim r As Rectangle = scrn.Bounds
            maxX = Math.Max(maxX, r.Right)
            maxY = Math.Max(maxY, r.Bottom)
            If (x >= r.Left And x < r.Right And y >= r.Top And y < r.Bottom) Then
                Return True
            End If
        Next
        If (x >= 0 And x < maxX And y >= 0 And y < maxY) Then
            Return True
        End If
        Return False
    End Function

#End Region

End Class
