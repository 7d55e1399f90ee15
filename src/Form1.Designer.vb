Partial Class Form1
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.phrase = New System.Windows.Forms.Label()
        Me.template = New System.Windows.Forms.Label()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.メニューToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.開くToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.開くToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.名前をつけて保存ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.上書き保存ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.詫太郎2をもう一個開くToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.終了ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.サブウィンドウWToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.フレーズ挿入ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.テンプレート挿入ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator13 = New System.Windows.Forms.ToolStripSeparator()
        Me.テンプレフレーズの内容を更新ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.機能ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.戻るToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.進むToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator17 = New System.Windows.Forms.ToolStripSeparator()
        Me.テキストを右端で折り返すToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.入力チェックを行うToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.クリップボード経由で挿入ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.メインウィンドウを前面表示ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.サブウィンドウを全面表示ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.挿入後メインフォームにフォーカスを移すToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator()
        Me.フレーズをクイック挿入ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.テンプレートを再挿入ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.現在日時を挿入ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator16 = New System.Windows.Forms.ToolStripSeparator()
        Me.改行を全て解除するToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.バイト毎に改行ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.バイト毎に改行ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.指定したバイト毎に改行ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.指定した文字列のあとで改行ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.行ごとに改行ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.行先頭に文字を追加ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.行先頭からバイト削除ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator()
        Me.昇順でTLを取得するToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.取得したTLの内新規のもののみ表示ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Twitterの連携を解除するToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator14 = New System.Windows.Forms.ToolStripSeparator()
        Me.RSSを追加削除するToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.昇順でRSSを取得するToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.URLを表示しないToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator15 = New System.Windows.Forms.ToolStripSeparator()
        Me.フレーズテンプレートを全消去ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.どこかに保存ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.どこかに保存した内容を見るToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.引き出しをクリアするToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.機能2YToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.大文字に変換ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.小文字に変換ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.半角英数字全角英数字ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.全角英数字半角英数字ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator22 = New System.Windows.Forms.ToolStripSeparator()
        Me.行間を詰める改行文字x2改行文字x1に置換ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.行間を広げる改行文字x1改行文字x2へ置換ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.行間を完全に詰めるToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator21 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator23 = New System.Windows.Forms.ToolStripSeparator()
        Me.ビジネスモードToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.バックアップToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.前回終了時点のテキストを開くToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ドラッグアンドドロップ前の内容を開くToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator20 = New System.Windows.Forms.ToolStripSeparator()
        Me.バックアップをクリアするToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.バックアップを保存するToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.その他ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.バージョン情報ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.マニュアルを見る作者サイトへToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.その他OToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.他のツールを見るToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ゲームで遊ぶToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.非表示エリアToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.テキスト縮小ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.テキスト拡大ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ショートカットキー一覧SToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.F1メインウィンドウにフォーカスを移すToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.F2フレーズ挿入ウィンドウを開くToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.F3テンプレート挿入ウィンドウを開くToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.F5サブウィンドウ上セルでテンプレートフレーズを更新ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.F11カーソルを最初に移動ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.F7F8前後のまでジャンプToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.F9新規作成メインウィンドウ上サブウィンドウを閉じるサブウィンドウ上ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.F10テキスト一括コピーToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.F12カーソルが一番上になるようテキストボックスをスクロールToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.F12カーソルを最後に移動ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator18 = New System.Windows.Forms.ToolStripSeparator()
        Me.ESCクリアToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator19 = New System.Windows.Forms.ToolStripSeparator()
        Me.CTRLCTRL次の行の一番後ろへカーソルを移動ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CTRL行の先頭へカーソルを移動NEWToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CTRLENTERクイック挿入ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CTRLALTENTER最後に挿入したテンプレートフレーズを挿入ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CTRLSPACE現在日時を挿入ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CTRLF検索ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CTRLT置換ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CTRLR論文王モード起動ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CTRLB画面の色変更ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CTRLIToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CTRLOでどこかに保存した内容を見るToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CTRLLToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CTRLKToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CTRLE指定位置に文字を追加ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CTRLQメインウィンドウを前面表示ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.詫太郎2をもう一個開くToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButton35 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton8 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton10 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton9 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton26 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton3 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton4 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton5 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton11 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton12 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton30 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton33 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton31 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton7 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton6 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripComboBox1 = New System.Windows.Forms.ToolStripComboBox()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel2 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel3 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel4 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripButton32 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripLabel6 = New System.Windows.Forms.ToolStripLabel()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Label2 = New System.Windows.Forms.Label()
        Me.colorwin = New System.Windows.Forms.Label()
        Me.tenpuresuu = New System.Windows.Forms.Label()
        Me.phraseTab = New System.Windows.Forms.Label()
        Me.cbKeiyudeInsert = New System.Windows.Forms.Label()
        Me.ToolStrip2 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButton14 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton20 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton21 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton13 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripTextBox1 = New System.Windows.Forms.ToolStripTextBox()
        Me.ToolStripButton29 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton17 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton16 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton15 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton19 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripLabel5 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripTextBox2 = New System.Windows.Forms.ToolStripTextBox()
        Me.ToolStripButton18 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton22 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton34 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton23 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton24 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton25 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripComboBox2 = New System.Windows.Forms.ToolStripComboBox()
        Me.ToolStripButton27 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton28 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripTextBox3 = New System.Windows.Forms.ToolStripTextBox()
        Me.ScTextBox1 = New System.Windows.Forms.TextBox()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.Label3 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel7 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel3 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel8 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel4 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel5 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel6 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.履歴クリアToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.SplitContainer2 = New System.Windows.Forms.SplitContainer()
        Me.shitasen = New System.Windows.Forms.PictureBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.tatesen = New System.Windows.Forms.PictureBox()
        Me.MenuStrip1.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.ToolStrip2.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        CType(Me.SplitContainer2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer2.Panel1.SuspendLayout()
        Me.SplitContainer2.Panel2.SuspendLayout()
        Me.SplitContainer2.SuspendLayout()
        CType(Me.shitasen, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tatesen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'TextBox1
        '
        Me.TextBox1.AcceptsReturn = True
        Me.TextBox1.AcceptsTab = True
        Me.TextBox1.AllowDrop = True
        Me.TextBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.TextBox1.Location = New System.Drawing.Point(0, 0)
        Me.TextBox1.MaxLength = 0
        Me.TextBox1.Multiline = True
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.TextBox1.Size = New System.Drawing.Size(712, 315)
        Me.TextBox1.TabIndex = 0
        Me.TextBox1.TabStop = False
        Me.TextBox1.WordWrap = False
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 421)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(38, 12)
        Me.Label1.TabIndex = 30
        Me.Label1.Text = "Label1"
        Me.Label1.Visible = False
        '
        'phrase
        '
        Me.phrase.AutoSize = True
        Me.phrase.Location = New System.Drawing.Point(351, 420)
        Me.phrase.Name = "phrase"
        Me.phrase.Size = New System.Drawing.Size(11, 12)
        Me.phrase.TabIndex = 31
        Me.phrase.Text = "0"
        Me.phrase.Visible = False
        '
        'template
        '
        Me.template.AutoSize = True
        Me.template.Location = New System.Drawing.Point(387, 420)
        Me.template.Name = "template"
        Me.template.Size = New System.Drawing.Size(11, 12)
        Me.template.TabIndex = 32
        Me.template.Text = "0"
        Me.template.Visible = False
        '
        'MenuStrip1
        '
        Me.MenuStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.メニューToolStripMenuItem, Me.サブウィンドウWToolStripMenuItem, Me.機能ToolStripMenuItem, Me.機能2YToolStripMenuItem, Me.バックアップToolStripMenuItem, Me.その他ToolStripMenuItem, Me.その他OToolStripMenuItem, Me.非表示エリアToolStripMenuItem, Me.ショートカットキー一覧SToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(924, 24)
        Me.MenuStrip1.TabIndex = 33
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'メニューToolStripMenuItem
        '
        Me.メニューToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.開くToolStripMenuItem, Me.開くToolStripMenuItem1, Me.名前をつけて保存ToolStripMenuItem, Me.上書き保存ToolStripMenuItem, Me.ToolStripMenuItem1, Me.詫太郎2をもう一個開くToolStripMenuItem, Me.終了ToolStripMenuItem})
        Me.メニューToolStripMenuItem.Name = "メニューToolStripMenuItem"
        Me.メニューToolStripMenuItem.Size = New System.Drawing.Size(67, 20)
        Me.メニューToolStripMenuItem.Text = "ファイル(&F)"
        '
        '開くToolStripMenuItem
        '
        Me.開くToolStripMenuItem.Name = "開くToolStripMenuItem"
        Me.開くToolStripMenuItem.Size = New System.Drawing.Size(246, 22)
        Me.開くToolStripMenuItem.Text = "新規作成(&N)"
        '
        '開くToolStripMenuItem1
        '
        Me.開くToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem2})
        Me.開くToolStripMenuItem1.Name = "開くToolStripMenuItem1"
        Me.開くToolStripMenuItem1.Size = New System.Drawing.Size(246, 22)
        Me.開くToolStripMenuItem1.Text = "開く(&O)..."
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(67, 22)
        '
        '名前をつけて保存ToolStripMenuItem
        '
        Me.名前をつけて保存ToolStripMenuItem.Name = "名前をつけて保存ToolStripMenuItem"
        Me.名前をつけて保存ToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.名前をつけて保存ToolStripMenuItem.Size = New System.Drawing.Size(246, 22)
        Me.名前をつけて保存ToolStripMenuItem.Text = "上書き保存(&S)"
        '
        '上書き保存ToolStripMenuItem
        '
        Me.上書き保存ToolStripMenuItem.Name = "上書き保存ToolStripMenuItem"
        Me.上書き保存ToolStripMenuItem.Size = New System.Drawing.Size(246, 22)
        Me.上書き保存ToolStripMenuItem.Text = "名前をつけて保存(&A)..."
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(243, 6)
        '
        '詫太郎2をもう一個開くToolStripMenuItem
        '
        Me.詫太郎2をもう一個開くToolStripMenuItem.Name = "詫太郎2をもう一個開くToolStripMenuItem"
        Me.詫太郎2をもう一個開くToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
        Me.詫太郎2をもう一個開くToolStripMenuItem.Size = New System.Drawing.Size(246, 22)
        Me.詫太郎2をもう一個開くToolStripMenuItem.Text = "詫太郎2をもう一個開く(&W)"
        '
        '終了ToolStripMenuItem
        '
        Me.終了ToolStripMenuItem.Name = "終了ToolStripMenuItem"
        Me.終了ToolStripMenuItem.Size = New System.Drawing.Size(246, 22)
        Me.終了ToolStripMenuItem.Text = "終了(&X)"
        '
        'サブウィンドウWToolStripMenuItem
        '
        Me.サブウィンドウWToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.フレーズ挿入ToolStripMenuItem, Me.テンプレート挿入ToolStripMenuItem, Me.ToolStripSeparator13, Me.テンプレフレーズの内容を更新ToolStripMenuItem})
        Me.サブウィンドウWToolStripMenuItem.Name = "サブウィンドウWToolStripMenuItem"
        Me.サブウィンドウWToolStripMenuItem.Size = New System.Drawing.Size(90, 20)
        Me.サブウィンドウWToolStripMenuItem.Text = "テンプレート(&W)"
        '
        'フレーズ挿入ToolStripMenuItem
        '
        Me.フレーズ挿入ToolStripMenuItem.Name = "フレーズ挿入ToolStripMenuItem"
        Me.フレーズ挿入ToolStripMenuItem.Size = New System.Drawing.Size(227, 22)
        Me.フレーズ挿入ToolStripMenuItem.Text = "一行テンプレート"
        '
        'テンプレート挿入ToolStripMenuItem
        '
        Me.テンプレート挿入ToolStripMenuItem.Name = "テンプレート挿入ToolStripMenuItem"
        Me.テンプレート挿入ToolStripMenuItem.Size = New System.Drawing.Size(227, 22)
        Me.テンプレート挿入ToolStripMenuItem.Text = "複数行テンプレート"
        '
        'ToolStripSeparator13
        '
        Me.ToolStripSeparator13.Name = "ToolStripSeparator13"
        Me.ToolStripSeparator13.Size = New System.Drawing.Size(224, 6)
        '
        'テンプレフレーズの内容を更新ToolStripMenuItem
        '
        Me.テンプレフレーズの内容を更新ToolStripMenuItem.Name = "テンプレフレーズの内容を更新ToolStripMenuItem"
        Me.テンプレフレーズの内容を更新ToolStripMenuItem.Size = New System.Drawing.Size(227, 22)
        Me.テンプレフレーズの内容を更新ToolStripMenuItem.Text = "テンプレートの内容を再読み込み"
        '
        '機能ToolStripMenuItem
        '
        Me.機能ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.戻るToolStripMenuItem1, Me.進むToolStripMenuItem, Me.ToolStripSeparator17, Me.テキストを右端で折り返すToolStripMenuItem, Me.入力チェックを行うToolStripMenuItem, Me.クリップボード経由で挿入ToolStripMenuItem, Me.メインウィンドウを前面表示ToolStripMenuItem, Me.サブウィンドウを全面表示ToolStripMenuItem, Me.挿入後メインフォームにフォーカスを移すToolStripMenuItem, Me.ToolStripSeparator12, Me.フレーズをクイック挿入ToolStripMenuItem, Me.テンプレートを再挿入ToolStripMenuItem, Me.現在日時を挿入ToolStripMenuItem, Me.ToolStripSeparator16, Me.改行を全て解除するToolStripMenuItem, Me.バイト毎に改行ToolStripMenuItem, Me.バイト毎に改行ToolStripMenuItem1, Me.指定したバイト毎に改行ToolStripMenuItem, Me.指定した文字列のあとで改行ToolStripMenuItem, Me.行ごとに改行ToolStripMenuItem, Me.行先頭に文字を追加ToolStripMenuItem, Me.行先頭からバイト削除ToolStripMenuItem, Me.ToolStripSeparator11, Me.昇順でTLを取得するToolStripMenuItem, Me.取得したTLの内新規のもののみ表示ToolStripMenuItem, Me.Twitterの連携を解除するToolStripMenuItem, Me.ToolStripSeparator14, Me.RSSを追加削除するToolStripMenuItem, Me.昇順でRSSを取得するToolStripMenuItem, Me.URLを表示しないToolStripMenuItem, Me.ToolStripSeparator15, Me.フレーズテンプレートを全消去ToolStripMenuItem, Me.どこかに保存ToolStripMenuItem, Me.どこかに保存した内容を見るToolStripMenuItem, Me.引き出しをクリアするToolStripMenuItem})
        Me.機能ToolStripMenuItem.Name = "機能ToolStripMenuItem"
        Me.機能ToolStripMenuItem.Size = New System.Drawing.Size(57, 20)
        Me.機能ToolStripMenuItem.Text = "機能(&T)"
        '
        '戻るToolStripMenuItem1
        '
        Me.戻るToolStripMenuItem1.Name = "戻るToolStripMenuItem1"
        Me.戻るToolStripMenuItem1.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Z), System.Windows.Forms.Keys)
        Me.戻るToolStripMenuItem1.Size = New System.Drawing.Size(353, 22)
        Me.戻るToolStripMenuItem1.Text = "戻る"
        '
        '進むToolStripMenuItem
        '
        Me.進むToolStripMenuItem.Name = "進むToolStripMenuItem"
        Me.進むToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Y), System.Windows.Forms.Keys)
        Me.進むToolStripMenuItem.Size = New System.Drawing.Size(353, 22)
        Me.進むToolStripMenuItem.Text = "進む"
        '
        'ToolStripSeparator17
        '
        Me.ToolStripSeparator17.Name = "ToolStripSeparator17"
        Me.ToolStripSeparator17.Size = New System.Drawing.Size(350, 6)
        '
        'テキストを右端で折り返すToolStripMenuItem
        '
        Me.テキストを右端で折り返すToolStripMenuItem.Checked = True
        Me.テキストを右端で折り返すToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.テキストを右端で折り返すToolStripMenuItem.Name = "テキストを右端で折り返すToolStripMenuItem"
        Me.テキストを右端で折り返すToolStripMenuItem.Size = New System.Drawing.Size(353, 22)
        Me.テキストを右端で折り返すToolStripMenuItem.Text = "[Option]テキストを右端で折り返す"
        '
        '入力チェックを行うToolStripMenuItem
        '
        Me.入力チェックを行うToolStripMenuItem.Checked = True
        Me.入力チェックを行うToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.入力チェックを行うToolStripMenuItem.Name = "入力チェックを行うToolStripMenuItem"
        Me.入力チェックを行うToolStripMenuItem.Size = New System.Drawing.Size(353, 22)
        Me.入力チェックを行うToolStripMenuItem.Text = "[Option]入力チェックを行う"
        '
        'クリップボード経由で挿入ToolStripMenuItem
        '
        Me.クリップボード経由で挿入ToolStripMenuItem.Checked = True
        Me.クリップボード経由で挿入ToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.クリップボード経由で挿入ToolStripMenuItem.Name = "クリップボード経由で挿入ToolStripMenuItem"
        Me.クリップボード経由で挿入ToolStripMenuItem.Size = New System.Drawing.Size(353, 22)
        Me.クリップボード経由で挿入ToolStripMenuItem.Text = "[Option]クリップボード経由でテンプレートを挿入する"
        '
        'メインウィンドウを前面表示ToolStripMenuItem
        '
        Me.メインウィンドウを前面表示ToolStripMenuItem.Checked = True
        Me.メインウィンドウを前面表示ToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.メインウィンドウを前面表示ToolStripMenuItem.Name = "メインウィンドウを前面表示ToolStripMenuItem"
        Me.メインウィンドウを前面表示ToolStripMenuItem.Size = New System.Drawing.Size(353, 22)
        Me.メインウィンドウを前面表示ToolStripMenuItem.Text = "[Option]メインウィンドウを前面表示する"
        '
        'サブウィンドウを全面表示ToolStripMenuItem
        '
        Me.サブウィンドウを全面表示ToolStripMenuItem.Checked = True
        Me.サブウィンドウを全面表示ToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.サブウィンドウを全面表示ToolStripMenuItem.Name = "サブウィンドウを全面表示ToolStripMenuItem"
        Me.サブウィンドウを全面表示ToolStripMenuItem.Size = New System.Drawing.Size(353, 22)
        Me.サブウィンドウを全面表示ToolStripMenuItem.Text = "[Option]サブウィンドウを前面表示する"
        '
        '挿入後メインフォームにフォーカスを移すToolStripMenuItem
        '
        Me.挿入後メインフォームにフォーカスを移すToolStripMenuItem.Checked = True
        Me.挿入後メインフォームにフォーカスを移すToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.挿入後メインフォームにフォーカスを移すToolStripMenuItem.Name = "挿入後メインフォームにフォーカスを移すToolStripMenuItem"
        Me.挿入後メインフォームにフォーカスを移すToolStripMenuItem.Size = New System.Drawing.Size(353, 22)
        Me.挿入後メインフォームにフォーカスを移すToolStripMenuItem.Text = "[Option]挿入後メインフォームにフォーカスを移す"
        '
        'ToolStripSeparator12
        '
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        Me.ToolStripSeparator12.Size = New System.Drawing.Size(350, 6)
        '
        'フレーズをクイック挿入ToolStripMenuItem
        '
        Me.フレーズをクイック挿入ToolStripMenuItem.Name = "フレーズをクイック挿入ToolStripMenuItem"
        Me.フレーズをクイック挿入ToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Enter), System.Windows.Forms.Keys)
        Me.フレーズをクイック挿入ToolStripMenuItem.Size = New System.Drawing.Size(353, 22)
        Me.フレーズをクイック挿入ToolStripMenuItem.Text = "クイック挿入"
        '
        'テンプレートを再挿入ToolStripMenuItem
        '
        Me.テンプレートを再挿入ToolStripMenuItem.Name = "テンプレートを再挿入ToolStripMenuItem"
        Me.テンプレートを再挿入ToolStripMenuItem.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Alt) _
            Or System.Windows.Forms.Keys.Enter), System.Windows.Forms.Keys)
        Me.テンプレートを再挿入ToolStripMenuItem.Size = New System.Drawing.Size(353, 22)
        Me.テンプレートを再挿入ToolStripMenuItem.Text = "複数行テンプートを再挿入"
        '
        '現在日時を挿入ToolStripMenuItem
        '
        Me.現在日時を挿入ToolStripMenuItem.Name = "現在日時を挿入ToolStripMenuItem"
        Me.現在日時を挿入ToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Space), System.Windows.Forms.Keys)
        Me.現在日時を挿入ToolStripMenuItem.Size = New System.Drawing.Size(353, 22)
        Me.現在日時を挿入ToolStripMenuItem.Text = "現在日時を挿入"
        '
        'ToolStripSeparator16
        '
        Me.ToolStripSeparator16.Name = "ToolStripSeparator16"
        Me.ToolStripSeparator16.Size = New System.Drawing.Size(350, 6)
        '
        '改行を全て解除するToolStripMenuItem
        '
        Me.改行を全て解除するToolStripMenuItem.Name = "改行を全て解除するToolStripMenuItem"
        Me.改行を全て解除するToolStripMenuItem.Size = New System.Drawing.Size(353, 22)
        Me.改行を全て解除するToolStripMenuItem.Text = "改行を全て解除"
        '
        'バイト毎に改行ToolStripMenuItem
        '
        Me.バイト毎に改行ToolStripMenuItem.Name = "バイト毎に改行ToolStripMenuItem"
        Me.バイト毎に改行ToolStripMenuItem.Size = New System.Drawing.Size(353, 22)
        Me.バイト毎に改行ToolStripMenuItem.Text = "128バイト毎に改行"
        '
        'バイト毎に改行ToolStripMenuItem1
        '
        Me.バイト毎に改行ToolStripMenuItem1.Name = "バイト毎に改行ToolStripMenuItem1"
        Me.バイト毎に改行ToolStripMenuItem1.Size = New System.Drawing.Size(353, 22)
        Me.バイト毎に改行ToolStripMenuItem1.Text = "256バイト毎に改行"
        '
        '指定したバイト毎に改行ToolStripMenuItem
        '
        Me.指定したバイト毎に改行ToolStripMenuItem.Name = "指定したバイト毎に改行ToolStripMenuItem"
        Me.指定したバイト毎に改行ToolStripMenuItem.Size = New System.Drawing.Size(353, 22)
        Me.指定したバイト毎に改行ToolStripMenuItem.Text = "◯バイト毎に改行"
        '
        '指定した文字列のあとで改行ToolStripMenuItem
        '
        Me.指定した文字列のあとで改行ToolStripMenuItem.Name = "指定した文字列のあとで改行ToolStripMenuItem"
        Me.指定した文字列のあとで改行ToolStripMenuItem.Size = New System.Drawing.Size(353, 22)
        Me.指定した文字列のあとで改行ToolStripMenuItem.Text = "指定した文字列のあとで改行"
        '
        '行ごとに改行ToolStripMenuItem
        '
        Me.行ごとに改行ToolStripMenuItem.Name = "行ごとに改行ToolStripMenuItem"
        Me.行ごとに改行ToolStripMenuItem.Size = New System.Drawing.Size(353, 22)
        Me.行ごとに改行ToolStripMenuItem.Text = "○行ごとに改行"
        '
        '行先頭に文字を追加ToolStripMenuItem
        '
        Me.行先頭に文字を追加ToolStripMenuItem.Name = "行先頭に文字を追加ToolStripMenuItem"
        Me.行先頭に文字を追加ToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.E), System.Windows.Forms.Keys)
        Me.行先頭に文字を追加ToolStripMenuItem.Size = New System.Drawing.Size(353, 22)
        Me.行先頭に文字を追加ToolStripMenuItem.Text = "指定位置に文字を追加"
        '
        '行先頭からバイト削除ToolStripMenuItem
        '
        Me.行先頭からバイト削除ToolStripMenuItem.Name = "行先頭からバイト削除ToolStripMenuItem"
        Me.行先頭からバイト削除ToolStripMenuItem.Size = New System.Drawing.Size(353, 22)
        Me.行先頭からバイト削除ToolStripMenuItem.Text = "指定位置から◯文字削除"
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStripSeparator11.Size = New System.Drawing.Size(350, 6)
        Me.ToolStripSeparator11.Visible = False
        '
        '昇順でTLを取得するToolStripMenuItem
        '
        Me.昇順でTLを取得するToolStripMenuItem.Checked = True
        Me.昇順でTLを取得するToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.昇順でTLを取得するToolStripMenuItem.Name = "昇順でTLを取得するToolStripMenuItem"
        Me.昇順でTLを取得するToolStripMenuItem.Size = New System.Drawing.Size(353, 22)
        Me.昇順でTLを取得するToolStripMenuItem.Text = "[Option]昇順でTLを取得する"
        Me.昇順でTLを取得するToolStripMenuItem.Visible = False
        '
        '取得したTLの内新規のもののみ表示ToolStripMenuItem
        '
        Me.取得したTLの内新規のもののみ表示ToolStripMenuItem.Checked = True
        Me.取得したTLの内新規のもののみ表示ToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.取得したTLの内新規のもののみ表示ToolStripMenuItem.Name = "取得したTLの内新規のもののみ表示ToolStripMenuItem"
        Me.取得したTLの内新規のもののみ表示ToolStripMenuItem.Size = New System.Drawing.Size(353, 22)
        Me.取得したTLの内新規のもののみ表示ToolStripMenuItem.Text = "[Option]取得したTLの内、新規のTWTのみ表示する"
        Me.取得したTLの内新規のもののみ表示ToolStripMenuItem.Visible = False
        '
        'Twitterの連携を解除するToolStripMenuItem
        '
        Me.Twitterの連携を解除するToolStripMenuItem.Name = "Twitterの連携を解除するToolStripMenuItem"
        Me.Twitterの連携を解除するToolStripMenuItem.Size = New System.Drawing.Size(353, 22)
        Me.Twitterの連携を解除するToolStripMenuItem.Text = "Twitterの連携を解除する"
        Me.Twitterの連携を解除するToolStripMenuItem.Visible = False
        '
        'ToolStripSeparator14
        '
        Me.ToolStripSeparator14.Name = "ToolStripSeparator14"
        Me.ToolStripSeparator14.Size = New System.Drawing.Size(350, 6)
        '
        'RSSを追加削除するToolStripMenuItem
        '
        Me.RSSを追加削除するToolStripMenuItem.Name = "RSSを追加削除するToolStripMenuItem"
        Me.RSSを追加削除するToolStripMenuItem.Size = New System.Drawing.Size(353, 22)
        Me.RSSを追加削除するToolStripMenuItem.Text = "RSSを追加・削除"
        '
        '昇順でRSSを取得するToolStripMenuItem
        '
        Me.昇順でRSSを取得するToolStripMenuItem.Checked = True
        Me.昇順でRSSを取得するToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.昇順でRSSを取得するToolStripMenuItem.Name = "昇順でRSSを取得するToolStripMenuItem"
        Me.昇順でRSSを取得するToolStripMenuItem.Size = New System.Drawing.Size(353, 22)
        Me.昇順でRSSを取得するToolStripMenuItem.Text = "[Option]昇順でRSSを取得する"
        '
        'URLを表示しないToolStripMenuItem
        '
        Me.URLを表示しないToolStripMenuItem.Checked = True
        Me.URLを表示しないToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.URLを表示しないToolStripMenuItem.Name = "URLを表示しないToolStripMenuItem"
        Me.URLを表示しないToolStripMenuItem.Size = New System.Drawing.Size(353, 22)
        Me.URLを表示しないToolStripMenuItem.Text = "[Option]記事のURLを表示しない"
        '
        'ToolStripSeparator15
        '
        Me.ToolStripSeparator15.Name = "ToolStripSeparator15"
        Me.ToolStripSeparator15.Size = New System.Drawing.Size(350, 6)
        '
        'フレーズテンプレートを全消去ToolStripMenuItem
        '
        Me.フレーズテンプレートを全消去ToolStripMenuItem.Name = "フレーズテンプレートを全消去ToolStripMenuItem"
        Me.フレーズテンプレートを全消去ToolStripMenuItem.Size = New System.Drawing.Size(353, 22)
        Me.フレーズテンプレートを全消去ToolStripMenuItem.Text = "一行／複数行テンプレートを全消去する"
        '
        'どこかに保存ToolStripMenuItem
        '
        Me.どこかに保存ToolStripMenuItem.Name = "どこかに保存ToolStripMenuItem"
        Me.どこかに保存ToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.I), System.Windows.Forms.Keys)
        Me.どこかに保存ToolStripMenuItem.Size = New System.Drawing.Size(353, 22)
        Me.どこかに保存ToolStripMenuItem.Text = "選択領域(未選択時はすべて)を一時ファイルに保存"
        '
        'どこかに保存した内容を見るToolStripMenuItem
        '
        Me.どこかに保存した内容を見るToolStripMenuItem.Name = "どこかに保存した内容を見るToolStripMenuItem"
        Me.どこかに保存した内容を見るToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.O), System.Windows.Forms.Keys)
        Me.どこかに保存した内容を見るToolStripMenuItem.Size = New System.Drawing.Size(353, 22)
        Me.どこかに保存した内容を見るToolStripMenuItem.Text = "一時ファイルを開く"
        '
        '引き出しをクリアするToolStripMenuItem
        '
        Me.引き出しをクリアするToolStripMenuItem.Name = "引き出しをクリアするToolStripMenuItem"
        Me.引き出しをクリアするToolStripMenuItem.Size = New System.Drawing.Size(353, 22)
        Me.引き出しをクリアするToolStripMenuItem.Text = "一時ファイルをクリアする"
        '
        '機能2YToolStripMenuItem
        '
        Me.機能2YToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.大文字に変換ToolStripMenuItem, Me.小文字に変換ToolStripMenuItem, Me.半角英数字全角英数字ToolStripMenuItem, Me.全角英数字半角英数字ToolStripMenuItem, Me.ToolStripSeparator22, Me.行間を詰める改行文字x2改行文字x1に置換ToolStripMenuItem, Me.行間を広げる改行文字x1改行文字x2へ置換ToolStripMenuItem, Me.行間を完全に詰めるToolStripMenuItem, Me.ToolStripSeparator21, Me.ToolStripMenuItem3, Me.ToolStripSeparator23, Me.ビジネスモードToolStripMenuItem})
        Me.機能2YToolStripMenuItem.Name = "機能2YToolStripMenuItem"
        Me.機能2YToolStripMenuItem.Size = New System.Drawing.Size(64, 20)
        Me.機能2YToolStripMenuItem.Text = "機能2(&Y)"
        '
        '大文字に変換ToolStripMenuItem
        '
        Me.大文字に変換ToolStripMenuItem.Name = "大文字に変換ToolStripMenuItem"
        Me.大文字に変換ToolStripMenuItem.Size = New System.Drawing.Size(315, 22)
        Me.大文字に変換ToolStripMenuItem.Text = "大文字に変換"
        '
        '小文字に変換ToolStripMenuItem
        '
        Me.小文字に変換ToolStripMenuItem.Name = "小文字に変換ToolStripMenuItem"
        Me.小文字に変換ToolStripMenuItem.Size = New System.Drawing.Size(315, 22)
        Me.小文字に変換ToolStripMenuItem.Text = "小文字に変換"
        '
        '半角英数字全角英数字ToolStripMenuItem
        '
        Me.半角英数字全角英数字ToolStripMenuItem.Name = "半角英数字全角英数字ToolStripMenuItem"
        Me.半角英数字全角英数字ToolStripMenuItem.Size = New System.Drawing.Size(315, 22)
        Me.半角英数字全角英数字ToolStripMenuItem.Text = "半角英数字→全角英数字"
        '
        '全角英数字半角英数字ToolStripMenuItem
        '
        Me.全角英数字半角英数字ToolStripMenuItem.Name = "全角英数字半角英数字ToolStripMenuItem"
        Me.全角英数字半角英数字ToolStripMenuItem.Size = New System.Drawing.Size(315, 22)
        Me.全角英数字半角英数字ToolStripMenuItem.Text = "全角英数字→半角英数字"
        '
        'ToolStripSeparator22
        '
        Me.ToolStripSeparator22.Name = "ToolStripSeparator22"
        Me.ToolStripSeparator22.Size = New System.Drawing.Size(312, 6)
        '
        '行間を詰める改行文字x2改行文字x1に置換ToolStripMenuItem
        '
        Me.行間を詰める改行文字x2改行文字x1に置換ToolStripMenuItem.Name = "行間を詰める改行文字x2改行文字x1に置換ToolStripMenuItem"
        Me.行間を詰める改行文字x2改行文字x1に置換ToolStripMenuItem.Size = New System.Drawing.Size(315, 22)
        Me.行間を詰める改行文字x2改行文字x1に置換ToolStripMenuItem.Text = "行間を詰める(改行文字x2→改行文字x1 へ置換)"
        '
        '行間を広げる改行文字x1改行文字x2へ置換ToolStripMenuItem
        '
        Me.行間を広げる改行文字x1改行文字x2へ置換ToolStripMenuItem.Name = "行間を広げる改行文字x1改行文字x2へ置換ToolStripMenuItem"
        Me.行間を広げる改行文字x1改行文字x2へ置換ToolStripMenuItem.Size = New System.Drawing.Size(315, 22)
        Me.行間を広げる改行文字x1改行文字x2へ置換ToolStripMenuItem.Text = "行間を広げる(改行文字x1→改行文字x2 へ置換)"
        '
        '行間を完全に詰めるToolStripMenuItem
        '
        Me.行間を完全に詰めるToolStripMenuItem.Name = "行間を完全に詰めるToolStripMenuItem"
        Me.行間を完全に詰めるToolStripMenuItem.Size = New System.Drawing.Size(315, 22)
        Me.行間を完全に詰めるToolStripMenuItem.Text = "行間を完全に詰める"
        '
        'ToolStripSeparator21
        '
        Me.ToolStripSeparator21.Name = "ToolStripSeparator21"
        Me.ToolStripSeparator21.Size = New System.Drawing.Size(312, 6)
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(315, 22)
        Me.ToolStripMenuItem3.Text = "改行文字を全部「crlf」に置換する"
        '
        'ToolStripSeparator23
        '
        Me.ToolStripSeparator23.Name = "ToolStripSeparator23"
        Me.ToolStripSeparator23.Size = New System.Drawing.Size(312, 6)
        '
        'ビジネスモードToolStripMenuItem
        '
        Me.ビジネスモードToolStripMenuItem.Name = "ビジネスモードToolStripMenuItem"
        Me.ビジネスモードToolStripMenuItem.Size = New System.Drawing.Size(315, 22)
        Me.ビジネスモードToolStripMenuItem.Text = "ビジネスモード"
        '
        'バックアップToolStripMenuItem
        '
        Me.バックアップToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.前回終了時点のテキストを開くToolStripMenuItem, Me.ドラッグアンドドロップ前の内容を開くToolStripMenuItem, Me.ToolStripSeparator20, Me.バックアップをクリアするToolStripMenuItem, Me.バックアップを保存するToolStripMenuItem})
        Me.バックアップToolStripMenuItem.Name = "バックアップToolStripMenuItem"
        Me.バックアップToolStripMenuItem.Size = New System.Drawing.Size(87, 20)
        Me.バックアップToolStripMenuItem.Text = "バックアップ(&B)"
        '
        '前回終了時点のテキストを開くToolStripMenuItem
        '
        Me.前回終了時点のテキストを開くToolStripMenuItem.Name = "前回終了時点のテキストを開くToolStripMenuItem"
        Me.前回終了時点のテキストを開くToolStripMenuItem.Size = New System.Drawing.Size(453, 22)
        Me.前回終了時点のテキストを開くToolStripMenuItem.Text = "ファイル未保存終了時の編集内容を、バックアップ①から開く(★1有効時に追加)"
        '
        'ドラッグアンドドロップ前の内容を開くToolStripMenuItem
        '
        Me.ドラッグアンドドロップ前の内容を開くToolStripMenuItem.Name = "ドラッグアンドドロップ前の内容を開くToolStripMenuItem"
        Me.ドラッグアンドドロップ前の内容を開くToolStripMenuItem.Size = New System.Drawing.Size(453, 22)
        Me.ドラッグアンドドロップ前の内容を開くToolStripMenuItem.Text = "ドラッグアンドドロップ前の編集内容を、バックアップ②から開く"
        '
        'ToolStripSeparator20
        '
        Me.ToolStripSeparator20.Name = "ToolStripSeparator20"
        Me.ToolStripSeparator20.Size = New System.Drawing.Size(450, 6)
        '
        'バックアップをクリアするToolStripMenuItem
        '
        Me.バックアップをクリアするToolStripMenuItem.Name = "バックアップをクリアするToolStripMenuItem"
        Me.バックアップをクリアするToolStripMenuItem.Size = New System.Drawing.Size(453, 22)
        Me.バックアップをクリアするToolStripMenuItem.Text = "バックアップ①②をクリアする"
        '
        'バックアップを保存するToolStripMenuItem
        '
        Me.バックアップを保存するToolStripMenuItem.Name = "バックアップを保存するToolStripMenuItem"
        Me.バックアップを保存するToolStripMenuItem.Size = New System.Drawing.Size(453, 22)
        Me.バックアップを保存するToolStripMenuItem.Text = "[Option](未保存終了時)編集内容をバックアップ①ファイルに追加する…★1"
        '
        'その他ToolStripMenuItem
        '
        Me.その他ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.バージョン情報ToolStripMenuItem, Me.マニュアルを見る作者サイトへToolStripMenuItem})
        Me.その他ToolStripMenuItem.Name = "その他ToolStripMenuItem"
        Me.その他ToolStripMenuItem.Size = New System.Drawing.Size(65, 20)
        Me.その他ToolStripMenuItem.Text = "ヘルプ(&H)"
        '
        'バージョン情報ToolStripMenuItem
        '
        Me.バージョン情報ToolStripMenuItem.Name = "バージョン情報ToolStripMenuItem"
        Me.バージョン情報ToolStripMenuItem.Size = New System.Drawing.Size(218, 22)
        Me.バージョン情報ToolStripMenuItem.Text = "バージョン情報"
        '
        'マニュアルを見る作者サイトへToolStripMenuItem
        '
        Me.マニュアルを見る作者サイトへToolStripMenuItem.Name = "マニュアルを見る作者サイトへToolStripMenuItem"
        Me.マニュアルを見る作者サイトへToolStripMenuItem.Size = New System.Drawing.Size(218, 22)
        Me.マニュアルを見る作者サイトへToolStripMenuItem.Text = "マニュアルを見る(作者サイトへ)"
        '
        'その他OToolStripMenuItem
        '
        Me.その他OToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.他のツールを見るToolStripMenuItem, Me.ゲームで遊ぶToolStripMenuItem})
        Me.その他OToolStripMenuItem.Name = "その他OToolStripMenuItem"
        Me.その他OToolStripMenuItem.Size = New System.Drawing.Size(67, 20)
        Me.その他OToolStripMenuItem.Text = "その他(&O)"
        '
        '他のツールを見るToolStripMenuItem
        '
        Me.他のツールを見るToolStripMenuItem.Name = "他のツールを見るToolStripMenuItem"
        Me.他のツールを見るToolStripMenuItem.Size = New System.Drawing.Size(222, 22)
        Me.他のツールを見るToolStripMenuItem.Text = "他のツールを見る(作者サイトへ)"
        '
        'ゲームで遊ぶToolStripMenuItem
        '
        Me.ゲームで遊ぶToolStripMenuItem.Name = "ゲームで遊ぶToolStripMenuItem"
        Me.ゲームで遊ぶToolStripMenuItem.Size = New System.Drawing.Size(222, 22)
        Me.ゲームで遊ぶToolStripMenuItem.Text = "ゲームで遊ぶ(作者サイトへ)"
        '
        '非表示エリアToolStripMenuItem
        '
        Me.非表示エリアToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.テキスト縮小ToolStripMenuItem, Me.テキスト拡大ToolStripMenuItem})
        Me.非表示エリアToolStripMenuItem.Name = "非表示エリアToolStripMenuItem"
        Me.非表示エリアToolStripMenuItem.Size = New System.Drawing.Size(89, 20)
        Me.非表示エリアToolStripMenuItem.Text = "(非表示エリア)"
        Me.非表示エリアToolStripMenuItem.Visible = False
        '
        'テキスト縮小ToolStripMenuItem
        '
        Me.テキスト縮小ToolStripMenuItem.Name = "テキスト縮小ToolStripMenuItem"
        Me.テキスト縮小ToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.K), System.Windows.Forms.Keys)
        Me.テキスト縮小ToolStripMenuItem.Size = New System.Drawing.Size(173, 22)
        Me.テキスト縮小ToolStripMenuItem.Text = "テキスト縮小"
        '
        'テキスト拡大ToolStripMenuItem
        '
        Me.テキスト拡大ToolStripMenuItem.Name = "テキスト拡大ToolStripMenuItem"
        Me.テキスト拡大ToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.L), System.Windows.Forms.Keys)
        Me.テキスト拡大ToolStripMenuItem.Size = New System.Drawing.Size(173, 22)
        Me.テキスト拡大ToolStripMenuItem.Text = "テキスト拡大"
        '
        'ショートカットキー一覧SToolStripMenuItem
        '
        Me.ショートカットキー一覧SToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.F1メインウィンドウにフォーカスを移すToolStripMenuItem, Me.F2フレーズ挿入ウィンドウを開くToolStripMenuItem, Me.F3テンプレート挿入ウィンドウを開くToolStripMenuItem, Me.F5サブウィンドウ上セルでテンプレートフレーズを更新ToolStripMenuItem, Me.F11カーソルを最初に移動ToolStripMenuItem, Me.F7F8前後のまでジャンプToolStripMenuItem, Me.F9新規作成メインウィンドウ上サブウィンドウを閉じるサブウィンドウ上ToolStripMenuItem, Me.F10テキスト一括コピーToolStripMenuItem, Me.F12カーソルが一番上になるようテキストボックスをスクロールToolStripMenuItem, Me.F12カーソルを最後に移動ToolStripMenuItem, Me.ToolStripSeparator18, Me.ESCクリアToolStripMenuItem, Me.ToolStripSeparator19, Me.CTRLCTRL次の行の一番後ろへカーソルを移動ToolStripMenuItem, Me.CTRL行の先頭へカーソルを移動NEWToolStripMenuItem, Me.CTRLENTERクイック挿入ToolStripMenuItem, Me.CTRLALTENTER最後に挿入したテンプレートフレーズを挿入ToolStripMenuItem, Me.CTRLSPACE現在日時を挿入ToolStripMenuItem, Me.CTRLF検索ToolStripMenuItem, Me.CTRLT置換ToolStripMenuItem, Me.CTRLR論文王モード起動ToolStripMenuItem, Me.CTRLB画面の色変更ToolStripMenuItem, Me.CTRLIToolStripMenuItem, Me.CTRLOでどこかに保存した内容を見るToolStripMenuItem, Me.CTRLLToolStripMenuItem, Me.CTRLKToolStripMenuItem, Me.CTRLE指定位置に文字を追加ToolStripMenuItem, Me.CTRLQメインウィンドウを前面表示ToolStripMenuItem, Me.詫太郎2をもう一個開くToolStripMenuItem1})
        Me.ショートカットキー一覧SToolStripMenuItem.Name = "ショートカットキー一覧SToolStripMenuItem"
        Me.ショートカットキー一覧SToolStripMenuItem.Size = New System.Drawing.Size(132, 20)
        Me.ショートカットキー一覧SToolStripMenuItem.Text = "ショートカットキー一覧(&S)"
        '
        'F1メインウィンドウにフォーカスを移すToolStripMenuItem
        '
        Me.F1メインウィンドウにフォーカスを移すToolStripMenuItem.Name = "F1メインウィンドウにフォーカスを移すToolStripMenuItem"
        Me.F1メインウィンドウにフォーカスを移すToolStripMenuItem.Size = New System.Drawing.Size(647, 22)
        Me.F1メインウィンドウにフォーカスを移すToolStripMenuItem.Text = "【F1】メインウィンドウにフォーカスを移す"
        '
        'F2フレーズ挿入ウィンドウを開くToolStripMenuItem
        '
        Me.F2フレーズ挿入ウィンドウを開くToolStripMenuItem.Name = "F2フレーズ挿入ウィンドウを開くToolStripMenuItem"
        Me.F2フレーズ挿入ウィンドウを開くToolStripMenuItem.Size = New System.Drawing.Size(647, 22)
        Me.F2フレーズ挿入ウィンドウを開くToolStripMenuItem.Text = "【F2】一行テンプレートウィンドウを開く"
        '
        'F3テンプレート挿入ウィンドウを開くToolStripMenuItem
        '
        Me.F3テンプレート挿入ウィンドウを開くToolStripMenuItem.Name = "F3テンプレート挿入ウィンドウを開くToolStripMenuItem"
        Me.F3テンプレート挿入ウィンドウを開くToolStripMenuItem.Size = New System.Drawing.Size(647, 22)
        Me.F3テンプレート挿入ウィンドウを開くToolStripMenuItem.Text = "【F3】複数行テンプレートウィンドウを開く"
        '
        'F5サブウィンドウ上セルでテンプレートフレーズを更新ToolStripMenuItem
        '
        Me.F5サブウィンドウ上セルでテンプレートフレーズを更新ToolStripMenuItem.Name = "F5サブウィンドウ上セルでテンプレートフレーズを更新ToolStripMenuItem"
        Me.F5サブウィンドウ上セルでテンプレートフレーズを更新ToolStripMenuItem.Size = New System.Drawing.Size(647, 22)
        Me.F5サブウィンドウ上セルでテンプレートフレーズを更新ToolStripMenuItem.Text = "【F5】(※メインウィンドウ選択時)編集中ファイルをブラウザで開く／(※サブウィンドウ選択時)テンプレ" & _
    "ートの内容を再読み込み"
        '
        'F11カーソルを最初に移動ToolStripMenuItem
        '
        Me.F11カーソルを最初に移動ToolStripMenuItem.Name = "F11カーソルを最初に移動ToolStripMenuItem"
        Me.F11カーソルを最初に移動ToolStripMenuItem.Size = New System.Drawing.Size(647, 22)
        Me.F11カーソルを最初に移動ToolStripMenuItem.Text = "【F6】カーソルを先頭に移動"
        '
        'F7F8前後のまでジャンプToolStripMenuItem
        '
        Me.F7F8前後のまでジャンプToolStripMenuItem.Name = "F7F8前後のまでジャンプToolStripMenuItem"
        Me.F7F8前後のまでジャンプToolStripMenuItem.Size = New System.Drawing.Size(647, 22)
        Me.F7F8前後のまでジャンプToolStripMenuItem.Text = "【F7】【F8】前後の「■」までジャンプ"
        '
        'F9新規作成メインウィンドウ上サブウィンドウを閉じるサブウィンドウ上ToolStripMenuItem
        '
        Me.F9新規作成メインウィンドウ上サブウィンドウを閉じるサブウィンドウ上ToolStripMenuItem.Name = "F9新規作成メインウィンドウ上サブウィンドウを閉じるサブウィンドウ上ToolStripMenuItem"
        Me.F9新規作成メインウィンドウ上サブウィンドウを閉じるサブウィンドウ上ToolStripMenuItem.Size = New System.Drawing.Size(647, 22)
        Me.F9新規作成メインウィンドウ上サブウィンドウを閉じるサブウィンドウ上ToolStripMenuItem.Text = "【F9】(※メインウィンドウ選択時)新規作成／(※サブウィンドウ選択時)サブウィンドウを閉じる"
        '
        'F10テキスト一括コピーToolStripMenuItem
        '
        Me.F10テキスト一括コピーToolStripMenuItem.Name = "F10テキスト一括コピーToolStripMenuItem"
        Me.F10テキスト一括コピーToolStripMenuItem.Size = New System.Drawing.Size(647, 22)
        Me.F10テキスト一括コピーToolStripMenuItem.Text = "【F10】テキスト一括コピー"
        '
        'F12カーソルが一番上になるようテキストボックスをスクロールToolStripMenuItem
        '
        Me.F12カーソルが一番上になるようテキストボックスをスクロールToolStripMenuItem.Name = "F12カーソルが一番上になるようテキストボックスをスクロールToolStripMenuItem"
        Me.F12カーソルが一番上になるようテキストボックスをスクロールToolStripMenuItem.Size = New System.Drawing.Size(647, 22)
        Me.F12カーソルが一番上になるようテキストボックスをスクロールToolStripMenuItem.Text = "【F11】カーソルが一番上になるようテキストボックスをスクロール"
        '
        'F12カーソルを最後に移動ToolStripMenuItem
        '
        Me.F12カーソルを最後に移動ToolStripMenuItem.Name = "F12カーソルを最後に移動ToolStripMenuItem"
        Me.F12カーソルを最後に移動ToolStripMenuItem.Size = New System.Drawing.Size(647, 22)
        Me.F12カーソルを最後に移動ToolStripMenuItem.Text = "【F12】カーソルを末尾に移動"
        '
        'ToolStripSeparator18
        '
        Me.ToolStripSeparator18.Name = "ToolStripSeparator18"
        Me.ToolStripSeparator18.Size = New System.Drawing.Size(644, 6)
        '
        'ESCクリアToolStripMenuItem
        '
        Me.ESCクリアToolStripMenuItem.Name = "ESCクリアToolStripMenuItem"
        Me.ESCクリアToolStripMenuItem.Size = New System.Drawing.Size(647, 22)
        Me.ESCクリアToolStripMenuItem.Text = "【ESC】テキスト全消去"
        '
        'ToolStripSeparator19
        '
        Me.ToolStripSeparator19.Name = "ToolStripSeparator19"
        Me.ToolStripSeparator19.Size = New System.Drawing.Size(644, 6)
        '
        'CTRLCTRL次の行の一番後ろへカーソルを移動ToolStripMenuItem
        '
        Me.CTRLCTRL次の行の一番後ろへカーソルを移動ToolStripMenuItem.Name = "CTRLCTRL次の行の一番後ろへカーソルを移動ToolStripMenuItem"
        Me.CTRLCTRL次の行の一番後ろへカーソルを移動ToolStripMenuItem.Size = New System.Drawing.Size(647, 22)
        Me.CTRLCTRL次の行の一番後ろへカーソルを移動ToolStripMenuItem.Text = "【CTRL+↑】【CTRL+↓】前後の行の一番後ろへカーソルを移動"
        '
        'CTRL行の先頭へカーソルを移動NEWToolStripMenuItem
        '
        Me.CTRL行の先頭へカーソルを移動NEWToolStripMenuItem.Name = "CTRL行の先頭へカーソルを移動NEWToolStripMenuItem"
        Me.CTRL行の先頭へカーソルを移動NEWToolStripMenuItem.Size = New System.Drawing.Size(647, 22)
        Me.CTRL行の先頭へカーソルを移動NEWToolStripMenuItem.Text = "【CTRL＋←】行の先頭へカーソルを移動　★NEW!"
        '
        'CTRLENTERクイック挿入ToolStripMenuItem
        '
        Me.CTRLENTERクイック挿入ToolStripMenuItem.Name = "CTRLENTERクイック挿入ToolStripMenuItem"
        Me.CTRLENTERクイック挿入ToolStripMenuItem.Size = New System.Drawing.Size(647, 22)
        Me.CTRLENTERクイック挿入ToolStripMenuItem.Text = "【CTRL+ENTER】クイック挿入"
        '
        'CTRLALTENTER最後に挿入したテンプレートフレーズを挿入ToolStripMenuItem
        '
        Me.CTRLALTENTER最後に挿入したテンプレートフレーズを挿入ToolStripMenuItem.Name = "CTRLALTENTER最後に挿入したテンプレートフレーズを挿入ToolStripMenuItem"
        Me.CTRLALTENTER最後に挿入したテンプレートフレーズを挿入ToolStripMenuItem.Size = New System.Drawing.Size(647, 22)
        Me.CTRLALTENTER最後に挿入したテンプレートフレーズを挿入ToolStripMenuItem.Text = "【CTRL+ALT+ENTER】複数行テンプレートを再挿入"
        '
        'CTRLSPACE現在日時を挿入ToolStripMenuItem
        '
        Me.CTRLSPACE現在日時を挿入ToolStripMenuItem.Name = "CTRLSPACE現在日時を挿入ToolStripMenuItem"
        Me.CTRLSPACE現在日時を挿入ToolStripMenuItem.Size = New System.Drawing.Size(647, 22)
        Me.CTRLSPACE現在日時を挿入ToolStripMenuItem.Text = "【CTRL+SPACE】現在の日時を挿入"
        '
        'CTRLF検索ToolStripMenuItem
        '
        Me.CTRLF検索ToolStripMenuItem.Name = "CTRLF検索ToolStripMenuItem"
        Me.CTRLF検索ToolStripMenuItem.Size = New System.Drawing.Size(647, 22)
        Me.CTRLF検索ToolStripMenuItem.Text = "【CTRL+F】検索"
        '
        'CTRLT置換ToolStripMenuItem
        '
        Me.CTRLT置換ToolStripMenuItem.Name = "CTRLT置換ToolStripMenuItem"
        Me.CTRLT置換ToolStripMenuItem.Size = New System.Drawing.Size(647, 22)
        Me.CTRLT置換ToolStripMenuItem.Text = "【CTRL+T】置換"
        '
        'CTRLR論文王モード起動ToolStripMenuItem
        '
        Me.CTRLR論文王モード起動ToolStripMenuItem.Name = "CTRLR論文王モード起動ToolStripMenuItem"
        Me.CTRLR論文王モード起動ToolStripMenuItem.Size = New System.Drawing.Size(647, 22)
        Me.CTRLR論文王モード起動ToolStripMenuItem.Text = "【CTRL+R】論文王モード起動"
        '
        'CTRLB画面の色変更ToolStripMenuItem
        '
        Me.CTRLB画面の色変更ToolStripMenuItem.Name = "CTRLB画面の色変更ToolStripMenuItem"
        Me.CTRLB画面の色変更ToolStripMenuItem.Size = New System.Drawing.Size(647, 22)
        Me.CTRLB画面の色変更ToolStripMenuItem.Text = "【CTRL+B】画面の色変更"
        '
        'CTRLIToolStripMenuItem
        '
        Me.CTRLIToolStripMenuItem.Name = "CTRLIToolStripMenuItem"
        Me.CTRLIToolStripMenuItem.Size = New System.Drawing.Size(647, 22)
        Me.CTRLIToolStripMenuItem.Text = "【CTRL＋I】選択領域(未選択時はすべて)を一時ファイルに保存"
        '
        'CTRLOでどこかに保存した内容を見るToolStripMenuItem
        '
        Me.CTRLOでどこかに保存した内容を見るToolStripMenuItem.Name = "CTRLOでどこかに保存した内容を見るToolStripMenuItem"
        Me.CTRLOでどこかに保存した内容を見るToolStripMenuItem.Size = New System.Drawing.Size(647, 22)
        Me.CTRLOでどこかに保存した内容を見るToolStripMenuItem.Text = "【CTRL＋O】↑の一時ファイルを開く"
        '
        'CTRLLToolStripMenuItem
        '
        Me.CTRLLToolStripMenuItem.Name = "CTRLLToolStripMenuItem"
        Me.CTRLLToolStripMenuItem.Size = New System.Drawing.Size(647, 22)
        Me.CTRLLToolStripMenuItem.Text = "【CTRL＋L】文字サイズを拡大"
        '
        'CTRLKToolStripMenuItem
        '
        Me.CTRLKToolStripMenuItem.Name = "CTRLKToolStripMenuItem"
        Me.CTRLKToolStripMenuItem.Size = New System.Drawing.Size(647, 22)
        Me.CTRLKToolStripMenuItem.Text = "【CTRL＋K】文字サイズを縮小"
        '
        'CTRLE指定位置に文字を追加ToolStripMenuItem
        '
        Me.CTRLE指定位置に文字を追加ToolStripMenuItem.Name = "CTRLE指定位置に文字を追加ToolStripMenuItem"
        Me.CTRLE指定位置に文字を追加ToolStripMenuItem.Size = New System.Drawing.Size(647, 22)
        Me.CTRLE指定位置に文字を追加ToolStripMenuItem.Text = "【CTRL＋E】指定位置に文字を追加"
        '
        'CTRLQメインウィンドウを前面表示ToolStripMenuItem
        '
        Me.CTRLQメインウィンドウを前面表示ToolStripMenuItem.Name = "CTRLQメインウィンドウを前面表示ToolStripMenuItem"
        Me.CTRLQメインウィンドウを前面表示ToolStripMenuItem.Size = New System.Drawing.Size(647, 22)
        Me.CTRLQメインウィンドウを前面表示ToolStripMenuItem.Text = "【CTRL+Q】メインウィンドウを前面表示"
        '
        '詫太郎2をもう一個開くToolStripMenuItem1
        '
        Me.詫太郎2をもう一個開くToolStripMenuItem1.Name = "詫太郎2をもう一個開くToolStripMenuItem1"
        Me.詫太郎2をもう一個開くToolStripMenuItem1.Size = New System.Drawing.Size(647, 22)
        Me.詫太郎2をもう一個開くToolStripMenuItem1.Text = "【CTRL+N】詫太郎2をもう一個開く"
        '
        'ToolStrip1
        '
        Me.ToolStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton35, Me.ToolStripButton8, Me.ToolStripButton10, Me.ToolStripButton9, Me.ToolStripSeparator3, Me.ToolStripButton1, Me.ToolStripButton2, Me.ToolStripButton26, Me.ToolStripSeparator1, Me.ToolStripButton3, Me.ToolStripButton4, Me.ToolStripButton5, Me.ToolStripSeparator2, Me.ToolStripButton11, Me.ToolStripButton12, Me.ToolStripButton30, Me.ToolStripButton33, Me.ToolStripButton31, Me.ToolStripSeparator6, Me.ToolStripButton7, Me.ToolStripButton6, Me.ToolStripComboBox1, Me.ToolStripLabel1, Me.ToolStripSeparator4, Me.ToolStripLabel2, Me.ToolStripSeparator5, Me.ToolStripLabel3, Me.ToolStripSeparator7, Me.ToolStripLabel4, Me.ToolStripButton32, Me.ToolStripLabel6})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 24)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Padding = New System.Windows.Forms.Padding(0, 0, 2, 0)
        Me.ToolStrip1.Size = New System.Drawing.Size(924, 27)
        Me.ToolStrip1.TabIndex = 34
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'ToolStripButton35
        '
        Me.ToolStripButton35.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton35.Image = My.Resources.Resources.wtt38
        Me.ToolStripButton35.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton35.Name = "ToolStripButton35"
        Me.ToolStripButton35.Size = New System.Drawing.Size(24, 24)
        Me.ToolStripButton35.Text = "詫太郎2をもう一個開く"
        '
        'ToolStripButton8
        '
        Me.ToolStripButton8.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton8.Image = My.Resources.Resources.wtt8
        Me.ToolStripButton8.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton8.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton8.Name = "ToolStripButton8"
        Me.ToolStripButton8.Size = New System.Drawing.Size(24, 24)
        Me.ToolStripButton8.Text = "新規作成"
        '
        'ToolStripButton10
        '
        Me.ToolStripButton10.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton10.Image = My.Resources.Resources.wtt9
        Me.ToolStripButton10.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton10.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton10.Name = "ToolStripButton10"
        Me.ToolStripButton10.Size = New System.Drawing.Size(24, 24)
        Me.ToolStripButton10.Text = "ファイルを開く"
        '
        'ToolStripButton9
        '
        Me.ToolStripButton9.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton9.Image = My.Resources.Resources.wtt10
        Me.ToolStripButton9.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton9.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton9.Name = "ToolStripButton9"
        Me.ToolStripButton9.Size = New System.Drawing.Size(24, 24)
        Me.ToolStripButton9.Text = "上書き保存(CTRL+S)"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 27)
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton1.Image = My.Resources.Resources.wtt6
        Me.ToolStripButton1.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(24, 24)
        Me.ToolStripButton1.Text = "一行テンプレートを挿入します(F2)"
        Me.ToolStripButton1.ToolTipText = "一行テンプレートを挿入する(F2)"
        '
        'ToolStripButton2
        '
        Me.ToolStripButton2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton2.Image = My.Resources.Resources.wtt5
        Me.ToolStripButton2.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Size = New System.Drawing.Size(24, 24)
        Me.ToolStripButton2.Text = "複数行テンプレートを挿入します(F3)"
        Me.ToolStripButton2.ToolTipText = "複数行テンプレートを挿入する(F3)"
        '
        'ToolStripButton26
        '
        Me.ToolStripButton26.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton26.Image = My.Resources.Resources.wtt29b
        Me.ToolStripButton26.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton26.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton26.Name = "ToolStripButton26"
        Me.ToolStripButton26.Size = New System.Drawing.Size(23, 24)
        Me.ToolStripButton26.Text = "クリック：挿入して改行します"
        Me.ToolStripButton26.Visible = False
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 27)
        '
        'ToolStripButton3
        '
        Me.ToolStripButton3.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton3.Image = My.Resources.Resources.wtt1
        Me.ToolStripButton3.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton3.Name = "ToolStripButton3"
        Me.ToolStripButton3.Size = New System.Drawing.Size(24, 24)
        Me.ToolStripButton3.Text = "テキストをクリップボードにコピーします(F10)"
        Me.ToolStripButton3.ToolTipText = "編集中のテキストをクリップボードに全コピーする(F10)"
        '
        'ToolStripButton4
        '
        Me.ToolStripButton4.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton4.Image = My.Resources.Resources.wtt3
        Me.ToolStripButton4.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton4.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton4.Name = "ToolStripButton4"
        Me.ToolStripButton4.Size = New System.Drawing.Size(24, 24)
        Me.ToolStripButton4.Text = "フレーズ・テンプレのリストを更新して、編集を反映させます"
        Me.ToolStripButton4.ToolTipText = "一行・複数行テンプレートファイルを再読込して、最新の状態に更新する"
        '
        'ToolStripButton5
        '
        Me.ToolStripButton5.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton5.Image = My.Resources.Resources.wtt4
        Me.ToolStripButton5.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton5.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton5.Name = "ToolStripButton5"
        Me.ToolStripButton5.Size = New System.Drawing.Size(24, 24)
        Me.ToolStripButton5.Text = "テキストを全消去します(ESC)"
        Me.ToolStripButton5.ToolTipText = "編集中のテキストをクリアする(ESC)"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 27)
        '
        'ToolStripButton11
        '
        Me.ToolStripButton11.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton11.Image = My.Resources.Resources.wtt13
        Me.ToolStripButton11.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton11.ImageTransparentColor = System.Drawing.Color.DarkOrchid
        Me.ToolStripButton11.Name = "ToolStripButton11"
        Me.ToolStripButton11.Size = New System.Drawing.Size(24, 24)
        Me.ToolStripButton11.Text = "色を作成します"
        Me.ToolStripButton11.ToolTipText = "色情報を作成する" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(例えば、HTML用のカラーコード、ゲーム制作等で使うRGB" &
    "値を作成します)"
        '
        'ToolStripButton12
        '
        Me.ToolStripButton12.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton12.Image = My.Resources.Resources.wtt14
        Me.ToolStripButton12.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton12.ImageTransparentColor = System.Drawing.Color.DarkOrchid
        Me.ToolStripButton12.Name = "ToolStripButton12"
        Me.ToolStripButton12.Size = New System.Drawing.Size(23, 24)
        Me.ToolStripButton12.Text = "ファイルをブラウザで開きます"
        Me.ToolStripButton12.Visible = False
        '
        'ToolStripButton30
        '
        Me.ToolStripButton30.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton30.Image = My.Resources.Resources.wtt33
        Me.ToolStripButton30.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton30.ImageTransparentColor = System.Drawing.Color.DarkOrchid
        Me.ToolStripButton30.Name = "ToolStripButton30"
        Me.ToolStripButton30.Size = New System.Drawing.Size(24, 24)
        Me.ToolStripButton30.Text = "詫太郎2での編集を諦め、編集中のファイルをサクラエディタで開きます"
        Me.ToolStripButton30.ToolTipText = "「詫太郎2」での編集を諦め、編集中のファイルをサクラエディタで開く" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(※サクラ" &
    "エディタがデフォルトのインストールパスに存在する場合のみ有効)"
        '
        'ToolStripButton33
        '
        Me.ToolStripButton33.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton33.Image = My.Resources.Resources.wtt36
        Me.ToolStripButton33.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton33.ImageTransparentColor = System.Drawing.Color.DarkOrchid
        Me.ToolStripButton33.Name = "ToolStripButton33"
        Me.ToolStripButton33.Size = New System.Drawing.Size(24, 24)
        Me.ToolStripButton33.Text = "ファイルを開き直します"
        Me.ToolStripButton33.ToolTipText = "ファイルを開き直す"
        '
        'ToolStripButton31
        '
        Me.ToolStripButton31.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton31.Image = My.Resources.Resources.wtt34
        Me.ToolStripButton31.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton31.ImageTransparentColor = System.Drawing.Color.DarkOrchid
        Me.ToolStripButton31.Name = "ToolStripButton31"
        Me.ToolStripButton31.Size = New System.Drawing.Size(24, 24)
        Me.ToolStripButton31.Text = "ファイルを、ファイルに関連付けられたプログラムで開きます"
        Me.ToolStripButton31.ToolTipText = "編集中のファイルを、ファイルに関連付けられたプログラムで開く" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(例えば、編集中のHTMLフ" &
    "ァイルをブラウザで開き、編集結果を確認するのに利用する機能です)"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 27)
        '
        'ToolStripButton7
        '
        Me.ToolStripButton7.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton7.Image = My.Resources.Resources.wtt7b1
        Me.ToolStripButton7.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton7.ImageTransparentColor = System.Drawing.Color.DarkOrchid
        Me.ToolStripButton7.Name = "ToolStripButton7"
        Me.ToolStripButton7.Size = New System.Drawing.Size(24, 24)
        Me.ToolStripButton7.Text = "文字サイズを縮小します(CTRL+K)"
        Me.ToolStripButton7.ToolTipText = "文字サイズを縮小する(CTRL+K)"
        '
        'ToolStripButton6
        '
        Me.ToolStripButton6.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton6.Image = My.Resources.Resources.wtt7a
        Me.ToolStripButton6.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton6.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton6.Name = "ToolStripButton6"
        Me.ToolStripButton6.Size = New System.Drawing.Size(24, 24)
        Me.ToolStripButton6.Text = "文字サイズを拡大します(CTRL+L)"
        Me.ToolStripButton6.ToolTipText = "文字サイズを拡大する(CTRL+L)"
        '
        'ToolStripComboBox1
        '
        Me.ToolStripComboBox1.AutoSize = False
        Me.ToolStripComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ToolStripComboBox1.DropDownWidth = 75
        Me.ToolStripComboBox1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.ToolStripComboBox1.Name = "ToolStripComboBox1"
        Me.ToolStripComboBox1.Size = New System.Drawing.Size(45, 20)
        Me.ToolStripComboBox1.ToolTipText = "編集時の文字サイズを変更する"
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(65, 24)
        Me.ToolStripLabel1.Text = "Shift_JIS"
        Me.ToolStripLabel1.ToolTipText = "この文字コードで編集しています(クリックで切替)"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 27)
        '
        'ToolStripLabel2
        '
        Me.ToolStripLabel2.Name = "ToolStripLabel2"
        Me.ToolStripLabel2.Size = New System.Drawing.Size(52, 24)
        Me.ToolStripLabel2.Text = "行:0 列:0"
        Me.ToolStripLabel2.ToolTipText = "カーソルのある行と列です(画面内にあるときのみ有効)"
        Me.ToolStripLabel2.Visible = False
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 27)
        Me.ToolStripSeparator5.Visible = False
        '
        'ToolStripLabel3
        '
        Me.ToolStripLabel3.Name = "ToolStripLabel3"
        Me.ToolStripLabel3.Size = New System.Drawing.Size(87, 24)
        Me.ToolStripLabel3.Text = "ToolStripLabel3"
        Me.ToolStripLabel3.ToolTipText = "カーソルの座標です(自分用)"
        Me.ToolStripLabel3.Visible = False
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(6, 27)
        Me.ToolStripSeparator7.Visible = False
        '
        'ToolStripLabel4
        '
        Me.ToolStripLabel4.Name = "ToolStripLabel4"
        Me.ToolStripLabel4.Size = New System.Drawing.Size(87, 24)
        Me.ToolStripLabel4.Text = "ToolStripLabel4"
        Me.ToolStripLabel4.ToolTipText = "現在の文字数です(スペース含む)"
        Me.ToolStripLabel4.Visible = False
        '
        'ToolStripButton32
        '
        Me.ToolStripButton32.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton32.Image = My.Resources.Resources.wtt35
        Me.ToolStripButton32.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton32.ImageTransparentColor = System.Drawing.Color.DarkOrchid
        Me.ToolStripButton32.Name = "ToolStripButton32"
        Me.ToolStripButton32.Size = New System.Drawing.Size(23, 24)
        Me.ToolStripButton32.Text = "ウィンドウを全部開いて、かつ大きさを揃えます"
        Me.ToolStripButton32.Visible = False
        '
        'ToolStripLabel6
        '
        Me.ToolStripLabel6.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.ToolStripLabel6.Name = "ToolStripLabel6"
        Me.ToolStripLabel6.Size = New System.Drawing.Size(71, 24)
        Me.ToolStripLabel6.Text = "MS Gothic"
        Me.ToolStripLabel6.ToolTipText = "このフォントで編集しています(クリックで切替)"
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(204, 218)
        Me.TextBox2.Margin = New System.Windows.Forms.Padding(2)
        Me.TextBox2.Multiline = True
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(146, 122)
        Me.TextBox2.TabIndex = 35
        Me.TextBox2.Visible = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(687, 9)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(38, 12)
        Me.Label2.TabIndex = 37
        Me.Label2.Text = "Label2"
        Me.Label2.Visible = False
        '
        'colorwin
        '
        Me.colorwin.AutoSize = True
        Me.colorwin.Location = New System.Drawing.Point(435, 420)
        Me.colorwin.Name = "colorwin"
        Me.colorwin.Size = New System.Drawing.Size(11, 12)
        Me.colorwin.TabIndex = 39
        Me.colorwin.Text = "0"
        Me.colorwin.Visible = False
        '
        'tenpuresuu
        '
        Me.tenpuresuu.AutoSize = True
        Me.tenpuresuu.Location = New System.Drawing.Point(468, 421)
        Me.tenpuresuu.Name = "tenpuresuu"
        Me.tenpuresuu.Size = New System.Drawing.Size(17, 12)
        Me.tenpuresuu.TabIndex = 40
        Me.tenpuresuu.Text = "40"
        Me.tenpuresuu.Visible = False
        '
        'phraseTab
        '
        Me.phraseTab.AutoSize = True
        Me.phraseTab.Location = New System.Drawing.Point(397, 420)
        Me.phraseTab.Name = "phraseTab"
        Me.phraseTab.Size = New System.Drawing.Size(11, 12)
        Me.phraseTab.TabIndex = 41
        Me.phraseTab.Text = "0"
        Me.phraseTab.Visible = False
        '
        'cbKeiyudeInsert
        '
        Me.cbKeiyudeInsert.AutoSize = True
        Me.cbKeiyudeInsert.Location = New System.Drawing.Point(468, 370)
        Me.cbKeiyudeInsert.Name = "cbKeiyudeInsert"
        Me.cbKeiyudeInsert.Size = New System.Drawing.Size(11, 12)
        Me.cbKeiyudeInsert.TabIndex = 42
        Me.cbKeiyudeInsert.Text = "0"
        Me.cbKeiyudeInsert.Visible = False
        '
        'ToolStrip2
        '
        Me.ToolStrip2.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton14, Me.ToolStripButton20, Me.ToolStripButton21, Me.ToolStripButton13, Me.ToolStripSeparator8, Me.ToolStripTextBox1, Me.ToolStripButton29, Me.ToolStripButton17, Me.ToolStripButton16, Me.ToolStripButton15, Me.ToolStripButton19, Me.ToolStripLabel5, Me.ToolStripSeparator9, Me.ToolStripTextBox2, Me.ToolStripButton18, Me.ToolStripButton22, Me.ToolStripButton34, Me.ToolStripSeparator10, Me.ToolStripButton23, Me.ToolStripButton24, Me.ToolStripButton25, Me.ToolStripComboBox2, Me.ToolStripButton27, Me.ToolStripButton28, Me.ToolStripTextBox3})
        Me.ToolStrip2.Location = New System.Drawing.Point(0, 51)
        Me.ToolStrip2.Name = "ToolStrip2"
        Me.ToolStrip2.Padding = New System.Windows.Forms.Padding(0, 0, 2, 0)
        Me.ToolStrip2.Size = New System.Drawing.Size(924, 27)
        Me.ToolStrip2.TabIndex = 43
        Me.ToolStrip2.Text = "ToolStrip2"
        '
        'ToolStripButton14
        '
        Me.ToolStripButton14.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton14.Image = My.Resources.Resources.wtt15
        Me.ToolStripButton14.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton14.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton14.Name = "ToolStripButton14"
        Me.ToolStripButton14.Size = New System.Drawing.Size(24, 24)
        Me.ToolStripButton14.Text = "はじめにファイルを開いた状態まで戻します"
        Me.ToolStripButton14.ToolTipText = "ファイルをはじめに開いた状態まで戻る"
        '
        'ToolStripButton20
        '
        Me.ToolStripButton20.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton20.Image = My.Resources.Resources.wtt22
        Me.ToolStripButton20.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton20.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton20.Name = "ToolStripButton20"
        Me.ToolStripButton20.Size = New System.Drawing.Size(24, 24)
        Me.ToolStripButton20.Text = "一つ前の状態に戻します"
        Me.ToolStripButton20.ToolTipText = "一つ前の状態に戻す"
        '
        'ToolStripButton21
        '
        Me.ToolStripButton21.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton21.Image = My.Resources.Resources.wtt23
        Me.ToolStripButton21.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton21.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton21.Name = "ToolStripButton21"
        Me.ToolStripButton21.Size = New System.Drawing.Size(24, 24)
        Me.ToolStripButton21.Text = "一つ前の状態に戻したのを戻します"
        Me.ToolStripButton21.ToolTipText = "一つ前の状態に戻したものを戻す"
        '
        'ToolStripButton13
        '
        Me.ToolStripButton13.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton13.Image = My.Resources.Resources.wtt16
        Me.ToolStripButton13.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton13.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton13.Name = "ToolStripButton13"
        Me.ToolStripButton13.Size = New System.Drawing.Size(24, 24)
        Me.ToolStripButton13.Text = "一番最後に保存した状態まで進めます"
        Me.ToolStripButton13.ToolTipText = "ファイルを一番最後に保存した状態まで進む"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(6, 27)
        '
        'ToolStripTextBox1
        '
        Me.ToolStripTextBox1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.ToolStripTextBox1.Name = "ToolStripTextBox1"
        Me.ToolStripTextBox1.Size = New System.Drawing.Size(100, 27)
        Me.ToolStripTextBox1.ToolTipText = "テキスト検索機能" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(検索したい文字列をここに入力し、右の「▼」「▲」で検" &
    "索が行えます)"
        '
        'ToolStripButton29
        '
        Me.ToolStripButton29.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton29.Image = My.Resources.Resources.wtt32
        Me.ToolStripButton29.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton29.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton29.Name = "ToolStripButton29"
        Me.ToolStripButton29.Size = New System.Drawing.Size(24, 24)
        Me.ToolStripButton29.Text = "カーソルを一番始めに持っていきます(F6)"
        Me.ToolStripButton29.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.ToolStripButton29.ToolTipText = "カーソルを先頭に移動する(F6)"
        '
        'ToolStripButton17
        '
        Me.ToolStripButton17.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton17.Image = My.Resources.Resources.wtt19b
        Me.ToolStripButton17.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton17.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton17.Name = "ToolStripButton17"
        Me.ToolStripButton17.Size = New System.Drawing.Size(24, 24)
        Me.ToolStripButton17.Text = "←に入れたテキストで上方向に検索します"
        Me.ToolStripButton17.ToolTipText = "←のテキストボックスに入力したテキストで、上方向へ検索する"
        '
        'ToolStripButton16
        '
        Me.ToolStripButton16.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton16.Image = My.Resources.Resources.wtt19a
        Me.ToolStripButton16.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton16.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton16.Name = "ToolStripButton16"
        Me.ToolStripButton16.Size = New System.Drawing.Size(24, 24)
        Me.ToolStripButton16.Text = "←に入れたテキストで下方向に検索します"
        Me.ToolStripButton16.ToolTipText = "←のテキストボックスに入力したテキストで、下方向へ検索する"
        '
        'ToolStripButton15
        '
        Me.ToolStripButton15.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton15.Image = My.Resources.Resources.wtt18b
        Me.ToolStripButton15.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton15.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton15.Name = "ToolStripButton15"
        Me.ToolStripButton15.Size = New System.Drawing.Size(24, 24)
        Me.ToolStripButton15.Text = "クリック：大文字と小文字を区別して、検索します"
        Me.ToolStripButton15.ToolTipText = "※テキスト検索オプション機能" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "クリック⇒検索時、大文字と小文字を区別する"
        '
        'ToolStripButton19
        '
        Me.ToolStripButton19.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton19.Image = My.Resources.Resources.wtt21
        Me.ToolStripButton19.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton19.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton19.Name = "ToolStripButton19"
        Me.ToolStripButton19.Size = New System.Drawing.Size(24, 24)
        Me.ToolStripButton19.Text = "テキストの置換を行います"
        Me.ToolStripButton19.ToolTipText = "テキストの置換を行う(CTRL+T)"
        '
        'ToolStripLabel5
        '
        Me.ToolStripLabel5.Name = "ToolStripLabel5"
        Me.ToolStripLabel5.Size = New System.Drawing.Size(49, 24)
        Me.ToolStripLabel5.Text = "0件一致"
        Me.ToolStripLabel5.ToolTipText = "テキスト検索(「▲」「▼」ボタン押下)を行った際の検索一致件数です"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(6, 27)
        '
        'ToolStripTextBox2
        '
        Me.ToolStripTextBox2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripTextBox2.Name = "ToolStripTextBox2"
        Me.ToolStripTextBox2.Size = New System.Drawing.Size(100, 27)
        Me.ToolStripTextBox2.ToolTipText = "ここに入力した文字列は、CTRL+ENTERでクイック挿入が可能です"
        '
        'ToolStripButton18
        '
        Me.ToolStripButton18.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton18.Image = My.Resources.Resources.wtt20b
        Me.ToolStripButton18.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton18.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton18.Name = "ToolStripButton18"
        Me.ToolStripButton18.Size = New System.Drawing.Size(24, 24)
        Me.ToolStripButton18.Text = "論文王モードをオンにします(CTRL+R)"
        Me.ToolStripButton18.ToolTipText = "論文王モードをオンにする(CTRL+R)"
        '
        'ToolStripButton22
        '
        Me.ToolStripButton22.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton22.Image = My.Resources.Resources.wtt24
        Me.ToolStripButton22.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton22.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton22.Name = "ToolStripButton22"
        Me.ToolStripButton22.Size = New System.Drawing.Size(24, 24)
        Me.ToolStripButton22.Text = "入力欄の色を反転します(CTRL+B)"
        Me.ToolStripButton22.ToolTipText = "テキスト入力欄の色を反転する(CTRL+B)"
        '
        'ToolStripButton34
        '
        Me.ToolStripButton34.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton34.Image = My.Resources.Resources.wtt37b
        Me.ToolStripButton34.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton34.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton34.Name = "ToolStripButton34"
        Me.ToolStripButton34.Size = New System.Drawing.Size(24, 24)
        Me.ToolStripButton34.Text = "クリック⇒このウィンドウを最前面に表示させる"
        Me.ToolStripButton34.ToolTipText = "クリック⇒このウィンドウを最前面に表示させる" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(地味機能ですが、超便利機能だと思" &
    "います。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & " Windows11からは標準機能で任意のウィンドウを最前面表示できるみたいで" &
    "すが…)"
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(6, 27)
        '
        'ToolStripButton23
        '
        Me.ToolStripButton23.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton23.Image = My.Resources.Resources.wtt25
        Me.ToolStripButton23.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton23.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton23.Name = "ToolStripButton23"
        Me.ToolStripButton23.Size = New System.Drawing.Size(24, 24)
        Me.ToolStripButton23.Text = "【こっそりTweet】アプリ認証を行います(一回やればOK)"
        Me.ToolStripButton23.Visible = False
        '
        'ToolStripButton24
        '
        Me.ToolStripButton24.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton24.Image = My.Resources.Resources.wtt26
        Me.ToolStripButton24.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton24.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton24.Name = "ToolStripButton24"
        Me.ToolStripButton24.Size = New System.Drawing.Size(24, 24)
        Me.ToolStripButton24.Text = "【こっそりTweet】ドラッグしている内容をツイートします"
        Me.ToolStripButton24.Visible = False
        '
        'ToolStripButton25
        '
        Me.ToolStripButton25.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton25.Image = My.Resources.Resources.wtt27
        Me.ToolStripButton25.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton25.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton25.Name = "ToolStripButton25"
        Me.ToolStripButton25.Size = New System.Drawing.Size(24, 24)
        Me.ToolStripButton25.Text = "【こっそりTweet】タイムラインを取得します"
        Me.ToolStripButton25.Visible = False
        '
        'ToolStripComboBox2
        '
        Me.ToolStripComboBox2.AutoSize = False
        Me.ToolStripComboBox2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ToolStripComboBox2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!)
        Me.ToolStripComboBox2.Name = "ToolStripComboBox2"
        Me.ToolStripComboBox2.Size = New System.Drawing.Size(25, 20)
        Me.ToolStripComboBox2.ToolTipText = "【こっそりTweet】タイムラインの一回あたり取得件数です"
        Me.ToolStripComboBox2.Visible = False
        '
        'ToolStripButton27
        '
        Me.ToolStripButton27.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton27.Image = My.Resources.Resources.wtt30
        Me.ToolStripButton27.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton27.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton27.Name = "ToolStripButton27"
        Me.ToolStripButton27.Size = New System.Drawing.Size(24, 24)
        Me.ToolStripButton27.Text = "【こっそりRSS】最新のニュースを取得します(各サイトごと)"
        Me.ToolStripButton27.ToolTipText = "※社内ニート向け、こっそりRSS閲覧機能" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "最新のニュースを取得する(取得元順)"
        '
        'ToolStripButton28
        '
        Me.ToolStripButton28.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton28.Image = My.Resources.Resources.wtt31
        Me.ToolStripButton28.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton28.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton28.Name = "ToolStripButton28"
        Me.ToolStripButton28.Size = New System.Drawing.Size(24, 24)
        Me.ToolStripButton28.Text = "【こっそりRSS】最新のニュースを取得します(時系列順)"
        Me.ToolStripButton28.ToolTipText = "※社内ニート向け、こっそりRSS閲覧機能" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "最新のニュースを取得する(時系列順)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'ToolStripTextBox3
        '
        Me.ToolStripTextBox3.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripTextBox3.Name = "ToolStripTextBox3"
        Me.ToolStripTextBox3.Size = New System.Drawing.Size(48, 27)
        Me.ToolStripTextBox3.ToolTipText = "最後に挿入した文字列です"
        Me.ToolStripTextBox3.Visible = False
        '
        'ScTextBox1
        '
        Me.ScTextBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ScTextBox1.BackColor = System.Drawing.Color.Black
        Me.ScTextBox1.ForeColor = System.Drawing.Color.Lime
        Me.ScTextBox1.Location = New System.Drawing.Point(0, 0)
        Me.ScTextBox1.Multiline = True
        Me.ScTextBox1.Name = "ScTextBox1"
        Me.ScTextBox1.ReadOnly = True
        Me.ScTextBox1.ScrollBars = System.Windows.Forms.ScrollBars.Horizontal
        Me.ScTextBox1.Size = New System.Drawing.Size(80, 315)
        Me.ScTextBox1.TabIndex = 44
        Me.ScTextBox1.WordWrap = False
        '
        'TextBox3
        '
        Me.TextBox3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox3.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.TextBox3.Location = New System.Drawing.Point(50, 77)
        Me.TextBox3.Multiline = True
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.ReadOnly = True
        Me.TextBox3.Size = New System.Drawing.Size(873, 39)
        Me.TextBox3.TabIndex = 45
        Me.TextBox3.Visible = False
        Me.TextBox3.WordWrap = False
        '
        'StatusStrip1
        '
        Me.StatusStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Label3, Me.ToolStripStatusLabel7, Me.ToolStripStatusLabel1, Me.ToolStripStatusLabel2, Me.ToolStripStatusLabel3, Me.ToolStripStatusLabel8, Me.ToolStripStatusLabel4, Me.ToolStripStatusLabel5, Me.ToolStripStatusLabel6})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 416)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(924, 25)
        Me.StatusStrip1.TabIndex = 47
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Red
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(35, 20)
        Me.Label3.Text = "■x0"
        '
        'ToolStripStatusLabel7
        '
        Me.ToolStripStatusLabel7.Name = "ToolStripStatusLabel7"
        Me.ToolStripStatusLabel7.Size = New System.Drawing.Size(13, 20)
        Me.ToolStripStatusLabel7.Text = "  "
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Image = My.Resources.Resources.wtr_f2
        Me.ToolStripStatusLabel1.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(23, 20)
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.Image = My.Resources.Resources.wtr_f3
        Me.ToolStripStatusLabel2.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(87, 20)
        Me.ToolStripStatusLabel2.Text = "テンプレート/"
        '
        'ToolStripStatusLabel3
        '
        Me.ToolStripStatusLabel3.Image = My.Resources.Resources.wtr_f6
        Me.ToolStripStatusLabel3.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripStatusLabel3.Name = "ToolStripStatusLabel3"
        Me.ToolStripStatusLabel3.Size = New System.Drawing.Size(69, 20)
        Me.ToolStripStatusLabel3.Text = "先頭へ/"
        '
        'ToolStripStatusLabel8
        '
        Me.ToolStripStatusLabel8.Image = My.Resources.Resources.wtr_f12
        Me.ToolStripStatusLabel8.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripStatusLabel8.Name = "ToolStripStatusLabel8"
        Me.ToolStripStatusLabel8.Size = New System.Drawing.Size(69, 20)
        Me.ToolStripStatusLabel8.Text = "末尾へ/"
        '
        'ToolStripStatusLabel4
        '
        Me.ToolStripStatusLabel4.Image = My.Resources.Resources.wtr_f7
        Me.ToolStripStatusLabel4.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripStatusLabel4.Name = "ToolStripStatusLabel4"
        Me.ToolStripStatusLabel4.Size = New System.Drawing.Size(23, 20)
        '
        'ToolStripStatusLabel5
        '
        Me.ToolStripStatusLabel5.Image = My.Resources.Resources.wtr_f8
        Me.ToolStripStatusLabel5.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripStatusLabel5.Name = "ToolStripStatusLabel5"
        Me.ToolStripStatusLabel5.Size = New System.Drawing.Size(93, 20)
        Me.ToolStripStatusLabel5.Text = "■へジャンプ/"
        '
        'ToolStripStatusLabel6
        '
        Me.ToolStripStatusLabel6.Image = My.Resources.Resources.wtr_f11
        Me.ToolStripStatusLabel6.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripStatusLabel6.Name = "ToolStripStatusLabel6"
        Me.ToolStripStatusLabel6.Size = New System.Drawing.Size(207, 20)
        Me.ToolStripStatusLabel6.Text = "カーソルが一番上になるようスクロール/"
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SplitContainer1.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 77)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.Button4)
        Me.SplitContainer1.Panel1.Controls.Add(Me.DataGridView1)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Button5)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.SplitContainer2)
        Me.SplitContainer1.Size = New System.Drawing.Size(924, 315)
        Me.SplitContainer1.SplitterDistance = 120
        Me.SplitContainer1.TabIndex = 51
        '
        'Button4
        '
        Me.Button4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Button4.Font = New System.Drawing.Font("Meiryo UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button4.ForeColor = System.Drawing.Color.Gray
        Me.Button4.Location = New System.Drawing.Point(0, 0)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(120, 315)
        Me.Button4.TabIndex = 1
        Me.Button4.Text = "▶"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DataGridView1.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1})
        Me.DataGridView1.ContextMenuStrip = Me.ContextMenuStrip1
        Me.DataGridView1.Location = New System.Drawing.Point(0, 0)
        Me.DataGridView1.MultiSelect = False
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.ReadOnly = True
        Me.DataGridView1.RowHeadersVisible = False
        Me.DataGridView1.RowHeadersWidth = 82
        Me.DataGridView1.RowTemplate.Height = 21
        Me.DataGridView1.Size = New System.Drawing.Size(95, 315)
        Me.DataGridView1.TabIndex = 0
        '
        'Column1
        '
        Me.Column1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Column1.DefaultCellStyle = DataGridViewCellStyle1
        Me.Column1.HeaderText = "最近開いたファイル"
        Me.Column1.MinimumWidth = 10
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        Me.Column1.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Column1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column1.Width = 135
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.履歴クリアToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(125, 26)
        '
        '履歴クリアToolStripMenuItem
        '
        Me.履歴クリアToolStripMenuItem.Name = "履歴クリアToolStripMenuItem"
        Me.履歴クリアToolStripMenuItem.Size = New System.Drawing.Size(124, 22)
        Me.履歴クリアToolStripMenuItem.Text = "履歴クリア"
        '
        'Button5
        '
        Me.Button5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button5.Font = New System.Drawing.Font("Meiryo UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button5.ForeColor = System.Drawing.Color.Gray
        Me.Button5.Location = New System.Drawing.Point(95, 0)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(25, 315)
        Me.Button5.TabIndex = 2
        Me.Button5.Text = "◀"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'SplitContainer2
        '
        Me.SplitContainer2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SplitContainer2.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainer2.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer2.Name = "SplitContainer2"
        '
        'SplitContainer2.Panel1
        '
        Me.SplitContainer2.Panel1.Controls.Add(Me.ScTextBox1)
        '
        'SplitContainer2.Panel2
        '
        Me.SplitContainer2.Panel2.Controls.Add(Me.shitasen)
        Me.SplitContainer2.Panel2.Controls.Add(Me.TextBox1)
        Me.SplitContainer2.Size = New System.Drawing.Size(794, 315)
        Me.SplitContainer2.SplitterDistance = 80
        Me.SplitContainer2.TabIndex = 45
        '
        'shitasen
        '
        Me.shitasen.Image = My.Resources.Resources.wtt11
        Me.shitasen.Location = New System.Drawing.Point(63, 79)
        Me.shitasen.Name = "shitasen"
        Me.shitasen.Size = New System.Drawing.Size(100, 1)
        Me.shitasen.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.shitasen.TabIndex = 36
        Me.shitasen.TabStop = False
        Me.shitasen.Visible = False
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Red
        Me.Label4.Location = New System.Drawing.Point(425, 397)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(0, 15)
        Me.Label4.TabIndex = 52
        '
        'Label5
        '
        Me.Label5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.Location = New System.Drawing.Point(0, 397)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(924, 15)
        Me.Label5.TabIndex = 53
        Me.Label5.Text = "Label5"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Button3
        '
        Me.Button3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button3.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button3.Image = My.Resources.Resources.wtt1w1
        Me.Button3.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button3.Location = New System.Drawing.Point(318, 393)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(160, 23)
        Me.Button3.TabIndex = 50
        Me.Button3.Text = "コピー＆チェック"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button2.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button2.Image = My.Resources.Resources.wtt5w
        Me.Button2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button2.Location = New System.Drawing.Point(159, 393)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(160, 23)
        Me.Button2.TabIndex = 49
        Me.Button2.Text = "複数行テンプレート挿入"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button1.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button1.Image = My.Resources.Resources.wtt6w
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button1.Location = New System.Drawing.Point(0, 393)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(160, 23)
        Me.Button1.TabIndex = 48
        Me.Button1.Text = "一行テンプレート挿入"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'tatesen
        '
        Me.tatesen.Image = My.Resources.Resources.wtt12
        Me.tatesen.Location = New System.Drawing.Point(298, 93)
        Me.tatesen.Name = "tatesen"
        Me.tatesen.Size = New System.Drawing.Size(1, 100)
        Me.tatesen.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.tatesen.TabIndex = 38
        Me.tatesen.TabStop = False
        Me.tatesen.Visible = False
        '
        'Form1
        '
        Me.AllowDrop = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(924, 441)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.tatesen)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.TextBox3)
        Me.Controls.Add(Me.ToolStrip2)
        Me.Controls.Add(Me.cbKeiyudeInsert)
        Me.Controls.Add(Me.phraseTab)
        Me.Controls.Add(Me.tenpuresuu)
        Me.Controls.Add(Me.colorwin)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.TextBox2)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.template)
        Me.Controls.Add(Me.phrase)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(100, 100)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "Form1"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.Text = "Syvebex"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ToolStrip2.ResumeLayout(False)
        Me.ToolStrip2.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.SplitContainer2.Panel1.ResumeLayout(False)
        Me.SplitContainer2.Panel1.PerformLayout()
        Me.SplitContainer2.Panel2.ResumeLayout(False)
        Me.SplitContainer2.Panel2.PerformLayout()
        CType(Me.SplitContainer2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer2.ResumeLayout(False)
        CType(Me.shitasen, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tatesen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
