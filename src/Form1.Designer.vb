Partial Class Form1
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.NotifyIcon1 = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.一寸見ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.検索ウィンドウ表示ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.キーワード１ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.キワード２ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.キーワード３ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.スタイルの変更ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.括弧内カッコの非表示ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.括弧内非表示ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.全て表示ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.括弧位置を表示しないToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.括弧内の文字をで示すToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.括弧の位置表示だけするToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.そのまま表示ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.カラー法令選択ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.法令キーワード検索表示ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.法令の選択ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.検索結果表示ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.選択範囲の印刷ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.通常のメニュー表示ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator17 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton6 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton7 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton9 = New System.Windows.Forms.ToolStripButton()
        Me.詠太で読み上げToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.そのまま読み上げToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.括弧を飛ばして読み上げToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ラジオブラウザで読み上げToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.そのまま読み上げToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.括弧を飛ばして読み上げToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.設定ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator27 = New System.Windows.Forms.ToolStripSeparator()
        Me.編集モードにするToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.キーワード１ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.キーワード2ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.キーワード3ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripTextBox1 = New System.Windows.Forms.ToolStripTextBox()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripProgressBar1 = New System.Windows.Forms.ToolStripProgressBar()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripTextBox2 = New System.Windows.Forms.ToolStripTextBox()
        Me.ToolStripButton8 = New System.Windows.Forms.ToolStripButton()
        Me.コンテキストメニューToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.オリジナルを使うToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.配色ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ホワイト系ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ブルー系ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.グリーン系ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.イエロー系ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ピンク系ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ダーク系ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ブラック系ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.バージョン情報ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.データ整理ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.カラー条文ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.倉庫に入れるToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.倉庫から出すToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.通達データToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.倉庫に入れるToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.倉庫から出すToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker()
        Me.PerformanceCounter1 = New System.Diagnostics.PerformanceCounter()
        Me.条文調理師ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.最大化ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.通常のウィンドウToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.最小化ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.終了EToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContextMenuStrip2 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.一寸見ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
        Me.ImageList3 = New System.Windows.Forms.ImageList(Me.components)
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.BottomToolStripPanel = New System.Windows.Forms.ToolStripPanel()
        Me.TopToolStripPanel = New System.Windows.Forms.ToolStripPanel()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.データ管理ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.カラー条文ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.通達ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.通達の登録ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.通達の個別登録ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.倉庫に入れるToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.倉庫から出すToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.WindowsMobile変換ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.データフォルダを開くToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.配色ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ホワイト系ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ブルー系ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.グリーン系ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.イエロー系ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ピンク系ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ダーク系ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ブラック系ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.カスタマイズToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.バージョン情報ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ヘルプToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ユーザー登録ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.条文調理師の使い方ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.バージョン情報ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.更新データのチェックToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.編集ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.選択部分のソースの取得ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.選択部分のソース取得書式無ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RightToolStripPanel = New System.Windows.Forms.ToolStripPanel()
        Me.LeftToolStripPanel = New System.Windows.Forms.ToolStripPanel()
        Me.ContentPanel = New System.Windows.Forms.ToolStripContentPanel()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.RadioButton3 = New System.Windows.Forms.RadioButton()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.TextBox6 = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TextBox7 = New System.Windows.Forms.TextBox()
        Me.TextBox9 = New System.Windows.Forms.TextBox()
        Me.TextBox8 = New System.Windows.Forms.TextBox()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.Splitter1 = New System.Windows.Forms.Splitter()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.ComboBox2 = New System.Windows.Forms.ComboBox()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.SplitContainer2 = New System.Windows.Forms.SplitContainer()
        Me.TreeView5 = New System.Windows.Forms.TreeView()
        Me.TreeView4 = New System.Windows.Forms.TreeView()
        Me.TreeView3 = New System.Windows.Forms.TreeView()
        Me.TreeView2 = New System.Windows.Forms.TreeView()
        Me.TreeView1 = New System.Windows.Forms.TreeView()
        Me.ToolStrip2 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButton21 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator24 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton22 = New System.Windows.Forms.ToolStripButton()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.WebBrowser6 = New System.Windows.Forms.WebBrowser()
        Me.WebBrowser1 = New System.Windows.Forms.WebBrowser()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.WebBrowser2 = New System.Windows.Forms.WebBrowser()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.WebBrowser3 = New System.Windows.Forms.WebBrowser()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.WebBrowser4 = New System.Windows.Forms.WebBrowser()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.WebBrowser5 = New System.Windows.Forms.WebBrowser()
        Me.ToolStrip4 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButton31 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator30 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton23 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSplitButton1 = New System.Windows.Forms.ToolStripSplitButton()
        Me.赤ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.青ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.緑ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.白ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSplitButton2 = New System.Windows.Forms.ToolStripSplitButton()
        Me.黄色ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ピンクToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.黄緑ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.水色ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.グレーToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.オレンジToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.黒ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripButton24 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton27 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton25 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton26 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator28 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator31 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton28 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton29 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton32 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripTextBox11 = New System.Windows.Forms.ToolStripTextBox()
        Me.ToolStripButton30 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator32 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton33 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator29 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStrip3 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButton3 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripLabel3 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripTextBox5 = New System.Windows.Forms.ToolStripTextBox()
        Me.ToolStripLabel4 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripTextBox6 = New System.Windows.Forms.ToolStripTextBox()
        Me.ToolStripLabel5 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripTextBox7 = New System.Windows.Forms.ToolStripTextBox()
        Me.ToolStripSeparator19 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel6 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripTextBox8 = New System.Windows.Forms.ToolStripTextBox()
        Me.ToolStripLabel7 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator20 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel8 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripTextBox9 = New System.Windows.Forms.ToolStripTextBox()
        Me.ToolStripLabel9 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripTextBox10 = New System.Windows.Forms.ToolStripTextBox()
        Me.ToolStripSeparator21 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator18 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton4 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator22 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton5 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator25 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton10 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator26 = New System.Windows.Forms.ToolStripSeparator()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripProgressBar2 = New System.Windows.Forms.ToolStripProgressBar()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripContainer1 = New System.Windows.Forms.ToolStripContainer()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButton20 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator16 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton12 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton13 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripTextBox3 = New System.Windows.Forms.ToolStripTextBox()
        Me.ToolStripButton11 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel2 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripButton14 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton15 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton16 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator15 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton19 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator13 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton17 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator14 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripTextBox4 = New System.Windows.Forms.ToolStripTextBox()
        Me.ToolStripButton18 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator23 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.BackgroundWorker2 = New System.ComponentModel.BackgroundWorker()
        Me.BackgroundWorker3 = New System.ComponentModel.BackgroundWorker()
        Me.ContextMenuStrip1.SuspendLayout()
        CType(Me.PerformanceCounter1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip2.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.SplitContainer2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer2.Panel1.SuspendLayout()
        Me.SplitContainer2.Panel2.SuspendLayout()
        Me.SplitContainer2.SuspendLayout()
        Me.ToolStrip2.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.ToolStrip4.SuspendLayout()
        Me.ToolStrip3.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.ToolStripContainer1.ContentPanel.SuspendLayout()
        Me.ToolStripContainer1.TopToolStripPanel.SuspendLayout()
        Me.ToolStripContainer1.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'NotifyIcon1
        '
        Me.NotifyIcon1.Icon = CType(resources.GetObject("NotifyIcon1.Icon"), System.Drawing.Icon)
        Me.NotifyIcon1.Text = "条文調理師"
        Me.NotifyIcon1.Visible = True
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.一寸見ToolStripMenuItem, Me.検索ウィンドウ表示ToolStripMenuItem, Me.ToolStripMenuItem1, Me.スタイルの変更ToolStripMenuItem, Me.ToolStripMenuItem2, Me.カラー法令選択ToolStripMenuItem, Me.法令キーワード検索表示ToolStripMenuItem, Me.選択範囲の印刷ToolStripMenuItem, Me.ToolStripSeparator4, Me.通常のメニュー表示ToolStripMenuItem, Me.ToolStripSeparator17, Me.ToolStripButton6, Me.ToolStripButton7, Me.ToolStripButton9, Me.詠太で読み上げToolStripMenuItem, Me.ラジオブラウザで読み上げToolStripMenuItem, Me.ToolStripSeparator27, Me.編集モードにするToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.ShowImageMargin = False
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(203, 355)
        '
        '一寸見ToolStripMenuItem
        '
        Me.一寸見ToolStripMenuItem.Image = CType(resources.GetObject("一寸見ToolStripMenuItem.Image"), System.Drawing.Image)
        Me.一寸見ToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.一寸見ToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.一寸見ToolStripMenuItem.Name = "一寸見ToolStripMenuItem"
        Me.一寸見ToolStripMenuItem.Size = New System.Drawing.Size(202, 22)
        Me.一寸見ToolStripMenuItem.Text = "一寸見A"
        '
        '検索ウィンドウ表示ToolStripMenuItem
        '
        Me.検索ウィンドウ表示ToolStripMenuItem.Name = "検索ウィンドウ表示ToolStripMenuItem"
        Me.検索ウィンドウ表示ToolStripMenuItem.Size = New System.Drawing.Size(202, 22)
        Me.検索ウィンドウ表示ToolStripMenuItem.Text = "検索ウィンドウ表示"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.キーワード１ToolStripMenuItem1, Me.キワード２ToolStripMenuItem, Me.キーワード３ToolStripMenuItem})
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.ShowShortcutKeys = False
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(202, 22)
        Me.ToolStripMenuItem1.Text = "検索キーワードに追加"
        Me.ToolStripMenuItem1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'キーワード１ToolStripMenuItem1
        '
        Me.キーワード１ToolStripMenuItem1.Name = "キーワード１ToolStripMenuItem1"
        Me.キーワード１ToolStripMenuItem1.Size = New System.Drawing.Size(133, 22)
        Me.キーワード１ToolStripMenuItem1.Text = "キーワード１"
        '
        'キワード２ToolStripMenuItem
        '
        Me.キワード２ToolStripMenuItem.Name = "キワード２ToolStripMenuItem"
        Me.キワード２ToolStripMenuItem.Size = New System.Drawing.Size(133, 22)
        Me.キワード２ToolStripMenuItem.Text = "キーワード２"
        '
        'キーワード３ToolStripMenuItem
        '
        Me.キーワード３ToolStripMenuItem.Name = "キーワード３ToolStripMenuItem"
        Me.キーワード３ToolStripMenuItem.Size = New System.Drawing.Size(133, 22)
        Me.キーワード３ToolStripMenuItem.Text = "キーワード３"
        '
        'スタイルの変更ToolStripMenuItem
        '
        Me.スタイルの変更ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.括弧内カッコの非表示ToolStripMenuItem, Me.括弧内非表示ToolStripMenuItem, Me.全て表示ToolStripMenuItem})
        Me.スタイルの変更ToolStripMenuItem.Name = "スタイルの変更ToolStripMenuItem"
        Me.スタイルの変更ToolStripMenuItem.Size = New System.Drawing.Size(202, 22)
        Me.スタイルの変更ToolStripMenuItem.Text = "スタイルの変更"
        '
        '括弧内カッコの非表示ToolStripMenuItem
        '
        Me.括弧内カッコの非表示ToolStripMenuItem.Name = "括弧内カッコの非表示ToolStripMenuItem"
        Me.括弧内カッコの非表示ToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.F1), System.Windows.Forms.Keys)
        Me.括弧内カッコの非表示ToolStripMenuItem.Size = New System.Drawing.Size(238, 22)
        Me.括弧内カッコの非表示ToolStripMenuItem.Text = "括弧内カッコの非表示"
        '
        '括弧内非表示ToolStripMenuItem
        '
        Me.括弧内非表示ToolStripMenuItem.Name = "括弧内非表示ToolStripMenuItem"
        Me.括弧内非表示ToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.F2), System.Windows.Forms.Keys)
        Me.括弧内非表示ToolStripMenuItem.Size = New System.Drawing.Size(238, 22)
        Me.括弧内非表示ToolStripMenuItem.Text = "括弧内非表示"
        '
        '全て表示ToolStripMenuItem
        '
        Me.全て表示ToolStripMenuItem.Name = "全て表示ToolStripMenuItem"
        Me.全て表示ToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.F3), System.Windows.Forms.Keys)
        Me.全て表示ToolStripMenuItem.Size = New System.Drawing.Size(238, 22)
        Me.全て表示ToolStripMenuItem.Text = "全て表示"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.括弧位置を表示しないToolStripMenuItem, Me.括弧内の文字をで示すToolStripMenuItem, Me.括弧の位置表示だけするToolStripMenuItem, Me.そのまま表示ToolStripMenuItem})
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(202, 22)
        Me.ToolStripMenuItem2.Text = "括弧抜き表示"
        '
        '括弧位置を表示しないToolStripMenuItem
        '
        Me.括弧位置を表示しないToolStripMenuItem.Image = CType(resources.GetObject("括弧位置を表示しないToolStripMenuItem.Image"), System.Drawing.Image)
        Me.括弧位置を表示しないToolStripMenuItem.Name = "括弧位置を表示しないToolStripMenuItem"
        Me.括弧位置を表示しないToolStripMenuItem.Size = New System.Drawing.Size(197, 22)
        Me.括弧位置を表示しないToolStripMenuItem.Text = "括弧位置を表示しない"
        '
        '括弧内の文字をで示すToolStripMenuItem
        '
        Me.括弧内の文字をで示すToolStripMenuItem.Image = CType(resources.GetObject("括弧内の文字をで示すToolStripMenuItem.Image"), System.Drawing.Image)
        Me.括弧内の文字をで示すToolStripMenuItem.Name = "括弧内の文字をで示すToolStripMenuItem"
        Me.括弧内の文字をで示すToolStripMenuItem.Size = New System.Drawing.Size(197, 22)
        Me.括弧内の文字をで示すToolStripMenuItem.Text = "括弧内の文字を＿で示す"
        '
        '括弧の位置表示だけするToolStripMenuItem
        '
        Me.括弧の位置表示だけするToolStripMenuItem.Image = CType(resources.GetObject("括弧の位置表示だけするToolStripMenuItem.Image"), System.Drawing.Image)
        Me.括弧の位置表示だけするToolStripMenuItem.Name = "括弧の位置表示だけするToolStripMenuItem"
        Me.括弧の位置表示だけするToolStripMenuItem.Size = New System.Drawing.Size(197, 22)
        Me.括弧の位置表示だけするToolStripMenuItem.Text = "括弧の位置表示だけする"
        '
        'そのまま表示ToolStripMenuItem
        '
        Me.そのまま表示ToolStripMenuItem.Name = "そのまま表示ToolStripMenuItem"
        Me.そのまま表示ToolStripMenuItem.Size = New System.Drawing.Size(197, 22)
        Me.そのまま表示ToolStripMenuItem.Text = "そのまま表示"
        '
        'カラー法令選択ToolStripMenuItem
        '
        Me.カラー法令選択ToolStripMenuItem.Name = "カラー法令選択ToolStripMenuItem"
        Me.カラー法令選択ToolStripMenuItem.Size = New System.Drawing.Size(202, 22)
        Me.カラー法令選択ToolStripMenuItem.Text = "カラー法令選択"
        '
        '法令キーワード検索表示ToolStripMenuItem
        '
        Me.法令キーワード検索表示ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.法令の選択ToolStripMenuItem, Me.検索結果表示ToolStripMenuItem})
        Me.法令キーワード検索表示ToolStripMenuItem.Name = "法令キーワード検索表示ToolStripMenuItem"
        Me.法令キーワード検索表示ToolStripMenuItem.Size = New System.Drawing.Size(202, 22)
        Me.法令キーワード検索表示ToolStripMenuItem.Text = "法令キーワード検索表示"
        '
        '法令の選択ToolStripMenuItem
        '
        Me.法令の選択ToolStripMenuItem.Name = "法令の選択ToolStripMenuItem"
        Me.法令の選択ToolStripMenuItem.Size = New System.Drawing.Size(146, 22)
        Me.法令の選択ToolStripMenuItem.Text = "法令の選択"
        '
        '検索結果表示ToolStripMenuItem
        '
        Me.検索結果表示ToolStripMenuItem.Name = "検索結果表示ToolStripMenuItem"
        Me.検索結果表示ToolStripMenuItem.Size = New System.Drawing.Size(146, 22)
        Me.検索結果表示ToolStripMenuItem.Text = "検索結果表示"
        '
        '選択範囲の印刷ToolStripMenuItem
        '
        Me.選択範囲の印刷ToolStripMenuItem.Name = "選択範囲の印刷ToolStripMenuItem"
        Me.選択範囲の印刷ToolStripMenuItem.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Alt) _
            Or System.Windows.Forms.Keys.P), System.Windows.Forms.Keys)
        Me.選択範囲の印刷ToolStripMenuItem.Size = New System.Drawing.Size(202, 22)
        Me.選択範囲の印刷ToolStripMenuItem.Text = "選択範囲の印刷"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(199, 6)
        '
        '通常のメニュー表示ToolStripMenuItem
        '
        Me.通常のメニュー表示ToolStripMenuItem.Image = CType(resources.GetObject("通常のメニュー表示ToolStripMenuItem.Image"), System.Drawing.Image)
        Me.通常のメニュー表示ToolStripMenuItem.Name = "通常のメニュー表示ToolStripMenuItem"
        Me.通常のメニュー表示ToolStripMenuItem.Size = New System.Drawing.Size(202, 22)
        Me.通常のメニュー表示ToolStripMenuItem.Text = "通常のメニュー表示"
        '
        'ToolStripSeparator17
        '
        Me.ToolStripSeparator17.Name = "ToolStripSeparator17"
        Me.ToolStripSeparator17.Size = New System.Drawing.Size(199, 6)
        '
        'ToolStripButton6
        '
        Me.ToolStripButton6.Image = CType(resources.GetObject("ToolStripButton6.Image"), System.Drawing.Image)
        Me.ToolStripButton6.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton6.Name = "ToolStripButton6"
        Me.ToolStripButton6.Size = New System.Drawing.Size(93, 20)
        Me.ToolStripButton6.Text = "目次表示(&V)"
        Me.ToolStripButton6.ToolTipText = "目次表示"
        '
        'ToolStripButton7
        '
        Me.ToolStripButton7.Image = CType(resources.GetObject("ToolStripButton7.Image"), System.Drawing.Image)
        Me.ToolStripButton7.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton7.Name = "ToolStripButton7"
        Me.ToolStripButton7.Size = New System.Drawing.Size(118, 20)
        Me.ToolStripButton7.Text = "カラー・データ化(&C)"
        '
        'ToolStripButton9
        '
        Me.ToolStripButton9.Image = CType(resources.GetObject("ToolStripButton9.Image"), System.Drawing.Image)
        Me.ToolStripButton9.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton9.Name = "ToolStripButton9"
        Me.ToolStripButton9.Size = New System.Drawing.Size(92, 20)
        Me.ToolStripButton9.Text = "並列表示(&P)"
        Me.ToolStripButton9.ToolTipText = "並列表示"
        '
        '詠太で読み上げToolStripMenuItem
        '
        Me.詠太で読み上げToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.そのまま読み上げToolStripMenuItem, Me.括弧を飛ばして読み上げToolStripMenuItem})
        Me.詠太で読み上げToolStripMenuItem.Enabled = False
        Me.詠太で読み上げToolStripMenuItem.Image = CType(resources.GetObject("詠太で読み上げToolStripMenuItem.Image"), System.Drawing.Image)
        Me.詠太で読み上げToolStripMenuItem.Name = "詠太で読み上げToolStripMenuItem"
        Me.詠太で読み上げToolStripMenuItem.Size = New System.Drawing.Size(202, 22)
        Me.詠太で読み上げToolStripMenuItem.Text = "詠太で読み上げ"
        Me.詠太で読み上げToolStripMenuItem.ToolTipText = "クリップボードに選択範囲をコピーし、詠太を起動します。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "詠太に貼り付け" & _
            "てください。"
        '
        'そのまま読み上げToolStripMenuItem
        '
        Me.そのまま読み上げToolStripMenuItem.Name = "そのまま読み上げToolStripMenuItem"
        Me.そのまま読み上げToolStripMenuItem.Size = New System.Drawing.Size(192, 22)
        Me.そのまま読み上げToolStripMenuItem.Text = "そのまま読み上げ"
        '
        '括弧を飛ばして読み上げToolStripMenuItem
        '
        Me.括弧を飛ばして読み上げToolStripMenuItem.Name = "括弧を飛ばして読み上げToolStripMenuItem"
        Me.括弧を飛ばして読み上げToolStripMenuItem.Size = New System.Drawing.Size(192, 22)
        Me.括弧を飛ばして読み上げToolStripMenuItem.Text = "括弧を飛ばして読み上げ"
        '
        'ラジオブラウザで読み上げToolStripMenuItem
        '
        Me.ラジオブラウザで読み上げToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.そのまま読み上げToolStripMenuItem1, Me.括弧を飛ばして読み上げToolStripMenuItem1, Me.設定ToolStripMenuItem})
        Me.ラジオブラウザで読み上げToolStripMenuItem.Enabled = False
        Me.ラジオブラウザで読み上げToolStripMenuItem.Name = "ラジオブラウザで読み上げToolStripMenuItem"
        Me.ラジオブラウザで読み上げToolStripMenuItem.Size = New System.Drawing.Size(202, 22)
        Me.ラジオブラウザで読み上げToolStripMenuItem.Text = "他のソフトで読み上げ"
        Me.ラジオブラウザで読み上げToolStripMenuItem.Visible = False
        '
        'そのまま読み上げToolStripMenuItem1
        '
        Me.そのまま読み上げToolStripMenuItem1.Name = "そのまま読み上げToolStripMenuItem1"
        Me.そのまま読み上げToolStripMenuItem1.Size = New System.Drawing.Size(192, 22)
        Me.そのまま読み上げToolStripMenuItem1.Text = "そのまま読み上げ"
        '
        '括弧を飛ばして読み上げToolStripMenuItem1
        '
        Me.括弧を飛ばして読み上げToolStripMenuItem1.Name = "括弧を飛ばして読み上げToolStripMenuItem1"
        Me.括弧を飛ばして読み上げToolStripMenuItem1.Size = New System.Drawing.Size(192, 22)
        Me.括弧を飛ばして読み上げToolStripMenuItem1.Text = "括弧を飛ばして読み上げ"
        '
        '設定ToolStripMenuItem
        '
        Me.設定ToolStripMenuItem.Name = "設定ToolStripMenuItem"
        Me.設定ToolStripMenuItem.Size = New System.Drawing.Size(192, 22)
        Me.設定ToolStripMenuItem.Text = "設定"
        '
        'ToolStripSeparator27
        '
        Me.ToolStripSeparator27.Name = "ToolStripSeparator27"
        Me.ToolStripSeparator27.Size = New System.Drawing.Size(199, 6)
        '
        '編集モードにするToolStripMenuItem
        '
        Me.編集モードにするToolStripMenuItem.Name = "編集モードにするToolStripMenuItem"
        Me.編集モードにするToolStripMenuItem.Size = New System.Drawing.Size(202, 22)
        Me.編集モードにするToolStripMenuItem.Text = "編集モードにする"
        '
        'キーワード１ToolStripMenuItem
        '
        Me.キーワード１ToolStripMenuItem.Name = "キーワード１ToolStripMenuItem"
        Me.キーワード１ToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.キーワード１ToolStripMenuItem.Text = "キーワード１"
        '
        'キーワード2ToolStripMenuItem
        '
        Me.キーワード2ToolStripMenuItem.Name = "キーワード2ToolStripMenuItem"
        Me.キーワード2ToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.キーワード2ToolStripMenuItem.Text = "キーワード2"
        '
        'キーワード3ToolStripMenuItem
        '
        Me.キーワード3ToolStripMenuItem.Name = "キーワード3ToolStripMenuItem"
        Me.キーワード3ToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.キーワード3ToolStripMenuItem.Text = "キーワード3"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripTextBox1
        '
        Me.ToolStripTextBox1.Name = "ToolStripTextBox1"
        Me.ToolStripTextBox1.Size = New System.Drawing.Size(100, 25)
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(58, 22)
        Me.ToolStripLabel1.Text = "文字サイズ"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripProgressBar1
        '
        Me.ToolStripProgressBar1.Name = "ToolStripProgressBar1"
        Me.ToolStripProgressBar1.Size = New System.Drawing.Size(100, 22)
        Me.ToolStripProgressBar1.Step = 5
        Me.ToolStripProgressBar1.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.ToolStripProgressBar1.Visible = False
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripTextBox2
        '
        Me.ToolStripTextBox2.Name = "ToolStripTextBox2"
        Me.ToolStripTextBox2.Size = New System.Drawing.Size(100, 25)
        '
        'ToolStripButton8
        '
        Me.ToolStripButton8.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton8.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton8.Name = "ToolStripButton8"
        Me.ToolStripButton8.Size = New System.Drawing.Size(162, 22)
        Me.ToolStripButton8.Text = "法令データ提供システム検索(&S)"
        Me.ToolStripButton8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolStripButton8.ToolTipText = "法令データ検索システム出検索します"
        '
        'コンテキストメニューToolStripMenuItem
        '
        Me.コンテキストメニューToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.オリジナルを使うToolStripMenuItem})
        Me.コンテキストメニューToolStripMenuItem.Name = "コンテキストメニューToolStripMenuItem"
        Me.コンテキストメニューToolStripMenuItem.Size = New System.Drawing.Size(105, 20)
        Me.コンテキストメニューToolStripMenuItem.Text = "コンテキストメニュー"
        '
        'オリジナルを使うToolStripMenuItem
        '
        Me.オリジナルを使うToolStripMenuItem.Checked = True
        Me.オリジナルを使うToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.オリジナルを使うToolStripMenuItem.Name = "オリジナルを使うToolStripMenuItem"
        Me.オリジナルを使うToolStripMenuItem.Size = New System.Drawing.Size(149, 22)
        Me.オリジナルを使うToolStripMenuItem.Text = "オリジナルを使う"
        '
        '配色ToolStripMenuItem
        '
        Me.配色ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ホワイト系ToolStripMenuItem, Me.ブルー系ToolStripMenuItem, Me.グリーン系ToolStripMenuItem, Me.イエロー系ToolStripMenuItem, Me.ピンク系ToolStripMenuItem, Me.ダーク系ToolStripMenuItem, Me.ブラック系ToolStripMenuItem})
        Me.配色ToolStripMenuItem.Name = "配色ToolStripMenuItem"
        Me.配色ToolStripMenuItem.Size = New System.Drawing.Size(41, 20)
        Me.配色ToolStripMenuItem.Text = "配色"
        '
        'ホワイト系ToolStripMenuItem
        '
        Me.ホワイト系ToolStripMenuItem.Name = "ホワイト系ToolStripMenuItem"
        Me.ホワイト系ToolStripMenuItem.Size = New System.Drawing.Size(123, 22)
        Me.ホワイト系ToolStripMenuItem.Text = "ホワイト系"
        '
        'ブルー系ToolStripMenuItem
        '
        Me.ブルー系ToolStripMenuItem.Name = "ブルー系ToolStripMenuItem"
        Me.ブルー系ToolStripMenuItem.Size = New System.Drawing.Size(123, 22)
        Me.ブルー系ToolStripMenuItem.Text = "ブルー系"
        '
        'グリーン系ToolStripMenuItem
        '
        Me.グリーン系ToolStripMenuItem.Name = "グリーン系ToolStripMenuItem"
        Me.グリーン系ToolStripMenuItem.Size = New System.Drawing.Size(123, 22)
        Me.グリーン系ToolStripMenuItem.Text = "グリーン系"
        '
        'イエロー系ToolStripMenuItem
        '
        Me.イエロー系ToolStripMenuItem.Name = "イエロー系ToolStripMenuItem"
        Me.イエロー系ToolStripMenuItem.Size = New System.Drawing.Size(123, 22)
        Me.イエロー系ToolStripMenuItem.Text = "イエロー系"
        '
        'ピンク系ToolStripMenuItem
        '
        Me.ピンク系ToolStripMenuItem.Name = "ピンク系ToolStripMenuItem"
        Me.ピンク系ToolStripMenuItem.Size = New System.Drawing.Size(123, 22)
        Me.ピンク系ToolStripMenuItem.Text = "ピンク系"
        '
        'ダーク系ToolStripMenuItem
        '
        Me.ダーク系ToolStripMenuItem.Name = "ダーク系ToolStripMenuItem"
        Me.ダーク系ToolStripMenuItem.Size = New System.Drawing.Size(123, 22)
        Me.ダーク系ToolStripMenuItem.Text = "ダーク系"
        '
        'ブラック系ToolStripMenuItem
        '
        Me.ブラック系ToolStripMenuItem.Name = "ブラック系ToolStripMenuItem"
        Me.ブラック系ToolStripMenuItem.Size = New System.Drawing.Size(123, 22)
        Me.ブラック系ToolStripMenuItem.Text = "ブラック系"
        '
        'バージョン情報ToolStripMenuItem
        '
        Me.バージョン情報ToolStripMenuItem.Name = "バージョン情報ToolStripMenuItem"
        Me.バージョン情報ToolStripMenuItem.Size = New System.Drawing.Size(86, 20)
        Me.バージョン情報ToolStripMenuItem.Text = "バージョン情報"
        '
        'データ整理ToolStripMenuItem
        '
        Me.データ整理ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.カラー条文ToolStripMenuItem, Me.通達データToolStripMenuItem})
        Me.データ整理ToolStripMenuItem.Name = "データ整理ToolStripMenuItem"
        Me.データ整理ToolStripMenuItem.Size = New System.Drawing.Size(69, 20)
        Me.データ整理ToolStripMenuItem.Text = "データ管理"
        '
        'カラー条文ToolStripMenuItem
        '
        Me.カラー条文ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.倉庫に入れるToolStripMenuItem, Me.倉庫から出すToolStripMenuItem})
        Me.カラー条文ToolStripMenuItem.Name = "カラー条文ToolStripMenuItem"
        Me.カラー条文ToolStripMenuItem.Size = New System.Drawing.Size(126, 22)
        Me.カラー条文ToolStripMenuItem.Text = "カラー条文"
        '
        '倉庫に入れるToolStripMenuItem
        '
        Me.倉庫に入れるToolStripMenuItem.Name = "倉庫に入れるToolStripMenuItem"
        Me.倉庫に入れるToolStripMenuItem.Size = New System.Drawing.Size(139, 22)
        Me.倉庫に入れるToolStripMenuItem.Text = "倉庫に入れる"
        '
        '倉庫から出すToolStripMenuItem
        '
        Me.倉庫から出すToolStripMenuItem.Name = "倉庫から出すToolStripMenuItem"
        Me.倉庫から出すToolStripMenuItem.Size = New System.Drawing.Size(139, 22)
        Me.倉庫から出すToolStripMenuItem.Text = "倉庫から出す"
        '
        '通達データToolStripMenuItem
        '
        Me.通達データToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.倉庫に入れるToolStripMenuItem2, Me.倉庫から出すToolStripMenuItem2})
        Me.通達データToolStripMenuItem.Enabled = False
        Me.通達データToolStripMenuItem.Name = "通達データToolStripMenuItem"
        Me.通達データToolStripMenuItem.Size = New System.Drawing.Size(126, 22)
        Me.通達データToolStripMenuItem.Text = "通達データ"
        '
        '倉庫に入れるToolStripMenuItem2
        '
        Me.倉庫に入れるToolStripMenuItem2.Name = "倉庫に入れるToolStripMenuItem2"
        Me.倉庫に入れるToolStripMenuItem2.Size = New System.Drawing.Size(139, 22)
        Me.倉庫に入れるToolStripMenuItem2.Text = "倉庫に入れる"
        '
        '倉庫から出すToolStripMenuItem2
        '
        Me.倉庫から出すToolStripMenuItem2.Name = "倉庫から出すToolStripMenuItem2"
        Me.倉庫から出すToolStripMenuItem2.Size = New System.Drawing.Size(139, 22)
        Me.倉庫から出すToolStripMenuItem2.Text = "倉庫から出す"
        '
        'BackgroundWorker1
        '
        Me.BackgroundWorker1.WorkerReportsProgress = True
        '
        'PerformanceCounter1
        '
        Me.PerformanceCounter1.CategoryName = "Processor"
        Me.PerformanceCounter1.CounterName = "% User Time"
        Me.PerformanceCounter1.InstanceName = "_Total"
        '
        '条文調理師ToolStripMenuItem
        '
        Me.条文調理師ToolStripMenuItem.BackColor = System.Drawing.Color.SkyBlue
        Me.条文調理師ToolStripMenuItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.条文調理師ToolStripMenuItem.Name = "条文調理師ToolStripMenuItem"
        Me.条文調理師ToolStripMenuItem.Size = New System.Drawing.Size(110, 22)
        Me.条文調理師ToolStripMenuItem.Text = "条文調理師"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(107, 6)
        '
        '最大化ToolStripMenuItem
        '
        Me.最大化ToolStripMenuItem.Name = "最大化ToolStripMenuItem"
        Me.最大化ToolStripMenuItem.Size = New System.Drawing.Size(110, 22)
        Me.最大化ToolStripMenuItem.Text = "最大化(&X)"
        '
        '通常のウィンドウToolStripMenuItem
        '
        Me.通常のウィンドウToolStripMenuItem.Name = "通常のウィンドウToolStripMenuItem"
        Me.通常のウィンドウToolStripMenuItem.Size = New System.Drawing.Size(110, 22)
        Me.通常のウィンドウToolStripMenuItem.Text = "元に戻す(&R)"
        '
        '最小化ToolStripMenuItem
        '
        Me.最小化ToolStripMenuItem.Name = "最小化ToolStripMenuItem"
        Me.最小化ToolStripMenuItem.Size = New System.Drawing.Size(110, 22)
        Me.最小化ToolStripMenuItem.Text = "最小化(&N)"
        '
        '終了EToolStripMenuItem
        '
        Me.終了EToolStripMenuItem.Name = "終了EToolStripMenuItem"
        Me.終了EToolStripMenuItem.Size = New System.Drawing.Size(110, 22)
        Me.終了EToolStripMenuItem.Text = "終了(&E)"
        '
        'ContextMenuStrip2
        '
        Me.ContextMenuStrip2.AllowMerge = False
        Me.ContextMenuStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.条文調理師ToolStripMenuItem, Me.ToolStripSeparator3, Me.最大化ToolStripMenuItem, Me.通常のウィンドウToolStripMenuItem, Me.最小化ToolStripMenuItem, Me.終了EToolStripMenuItem, Me.一寸見ToolStripMenuItem1})
        Me.ContextMenuStrip2.Name = "ContextMenuStrip2"
        Me.ContextMenuStrip2.ShowImageMargin = False
        Me.ContextMenuStrip2.Size = New System.Drawing.Size(111, 142)
        '
        '一寸見ToolStripMenuItem1
        '
        Me.一寸見ToolStripMenuItem1.Name = "一寸見ToolStripMenuItem1"
        Me.一寸見ToolStripMenuItem1.Size = New System.Drawing.Size(110, 22)
        Me.一寸見ToolStripMenuItem1.Text = "一寸見B"
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "cmenu1.png")
        Me.ImageList1.Images.SetKeyName(1, "cmenu2.png")
        '
        'ImageList2
        '
        Me.ImageList2.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
        Me.ImageList2.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImageList2.TransparentColor = System.Drawing.Color.Transparent
        '
        'ImageList3
        '
        Me.ImageList3.ImageStream = CType(resources.GetObject("ImageList3.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList3.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList3.Images.SetKeyName(0, "view1.ico")
        Me.ImageList3.Images.SetKeyName(1, "view2.ico")
        '
        'FolderBrowserDialog1
        '
        Me.FolderBrowserDialog1.ShowNewFolderButton = False
        '
        'BottomToolStripPanel
        '
        Me.BottomToolStripPanel.Location = New System.Drawing.Point(0, 0)
        Me.BottomToolStripPanel.Name = "BottomToolStripPanel"
        Me.BottomToolStripPanel.Orientation = System.Windows.Forms.Orientation.Horizontal
        Me.BottomToolStripPanel.RowMargin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.BottomToolStripPanel.Size = New System.Drawing.Size(0, 0)
        '
        'TopToolStripPanel
        '
        Me.TopToolStripPanel.Location = New System.Drawing.Point(0, 0)
        Me.TopToolStripPanel.Name = "TopToolStripPanel"
        Me.TopToolStripPanel.Orientation = System.Windows.Forms.Orientation.Horizontal
        Me.TopToolStripPanel.RowMargin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.TopToolStripPanel.Size = New System.Drawing.Size(0, 0)
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Dock = System.Windows.Forms.DockStyle.None
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.データ管理ToolStripMenuItem, Me.配色ToolStripMenuItem1, Me.バージョン情報ToolStripMenuItem1, Me.ヘルプToolStripMenuItem, Me.編集ToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.ShowItemToolTips = True
        Me.MenuStrip1.Size = New System.Drawing.Size(1109, 24)
        Me.MenuStrip1.TabIndex = 0
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'データ管理ToolStripMenuItem
        '
        Me.データ管理ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.カラー条文ToolStripMenuItem1, Me.通達ToolStripMenuItem, Me.WindowsMobile変換ToolStripMenuItem, Me.データフォルダを開くToolStripMenuItem})
        Me.データ管理ToolStripMenuItem.Name = "データ管理ToolStripMenuItem"
        Me.データ管理ToolStripMenuItem.Size = New System.Drawing.Size(90, 20)
        Me.データ管理ToolStripMenuItem.Text = "データ管理(&D)"
        '
        'カラー条文ToolStripMenuItem1
        '
        Me.カラー条文ToolStripMenuItem1.Name = "カラー条文ToolStripMenuItem1"
        Me.カラー条文ToolStripMenuItem1.Size = New System.Drawing.Size(164, 22)
        Me.カラー条文ToolStripMenuItem1.Text = "カラー条文"
        '
        '通達ToolStripMenuItem
        '
        Me.通達ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.通達の登録ToolStripMenuItem, Me.通達の個別登録ToolStripMenuItem, Me.倉庫に入れるToolStripMenuItem3, Me.倉庫から出すToolStripMenuItem3})
        Me.通達ToolStripMenuItem.Name = "通達ToolStripMenuItem"
        Me.通達ToolStripMenuItem.Size = New System.Drawing.Size(164, 22)
        Me.通達ToolStripMenuItem.Text = "通達データ"
        '
        '通達の登録ToolStripMenuItem
        '
        Me.通達の登録ToolStripMenuItem.Name = "通達の登録ToolStripMenuItem"
        Me.通達の登録ToolStripMenuItem.Size = New System.Drawing.Size(139, 22)
        Me.通達の登録ToolStripMenuItem.Text = "一括登録"
        '
        '通達の個別登録ToolStripMenuItem
        '
        Me.通達の個別登録ToolStripMenuItem.Name = "通達の個別登録ToolStripMenuItem"
        Me.通達の個別登録ToolStripMenuItem.Size = New System.Drawing.Size(139, 22)
        Me.通達の個別登録ToolStripMenuItem.Text = "個別登録"
        '
        '倉庫に入れるToolStripMenuItem3
        '
        Me.倉庫に入れるToolStripMenuItem3.Enabled = False
        Me.倉庫に入れるToolStripMenuItem3.Name = "倉庫に入れるToolStripMenuItem3"
        Me.倉庫に入れるToolStripMenuItem3.Size = New System.Drawing.Size(139, 22)
        Me.倉庫に入れるToolStripMenuItem3.Text = "倉庫に入れる"
        Me.倉庫に入れるToolStripMenuItem3.Visible = False
        '
        '倉庫から出すToolStripMenuItem3
        '
        Me.倉庫から出すToolStripMenuItem3.Enabled = False
        Me.倉庫から出すToolStripMenuItem3.Name = "倉庫から出すToolStripMenuItem3"
        Me.倉庫から出すToolStripMenuItem3.Size = New System.Drawing.Size(139, 22)
        Me.倉庫から出すToolStripMenuItem3.Text = "倉庫から出す"
        Me.倉庫から出すToolStripMenuItem3.Visible = False
        '
        'WindowsMobile変換ToolStripMenuItem
        '
        Me.WindowsMobile変換ToolStripMenuItem.Name = "WindowsMobile変換ToolStripMenuItem"
        Me.WindowsMobile変換ToolStripMenuItem.Size = New System.Drawing.Size(164, 22)
        Me.WindowsMobile変換ToolStripMenuItem.Text = "モバイル変換"
        '
        'データフォルダを開くToolStripMenuItem
        '
        Me.データフォルダを開くToolStripMenuItem.Name = "データフォルダを開くToolStripMenuItem"
        Me.データフォルダを開くToolStripMenuItem.Size = New System.Drawing.Size(164, 22)
        Me.データフォルダを開くToolStripMenuItem.Text = "データフォルダを開く"
        '
        '配色ToolStripMenuItem1
        '
        Me.配色ToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ホワイト系ToolStripMenuItem1, Me.ブルー系ToolStripMenuItem1, Me.グリーン系ToolStripMenuItem1, Me.イエロー系ToolStripMenuItem1, Me.ピンク系ToolStripMenuItem1, Me.ダーク系ToolStripMenuItem1, Me.ブラック系ToolStripMenuItem1, Me.カスタマイズToolStripMenuItem})
        Me.配色ToolStripMenuItem1.Name = "配色ToolStripMenuItem1"
        Me.配色ToolStripMenuItem1.Size = New System.Drawing.Size(62, 20)
        Me.配色ToolStripMenuItem1.Text = "配色(&H)"
        '
        'ホワイト系ToolStripMenuItem1
        '
        Me.ホワイト系ToolStripMenuItem1.BackColor = System.Drawing.Color.White
        Me.ホワイト系ToolStripMenuItem1.Name = "ホワイト系ToolStripMenuItem1"
        Me.ホワイト系ToolStripMenuItem1.Size = New System.Drawing.Size(161, 22)
        Me.ホワイト系ToolStripMenuItem1.Text = "ホワイト系"
        '
        'ブルー系ToolStripMenuItem1
        '
        Me.ブルー系ToolStripMenuItem1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ブルー系ToolStripMenuItem1.Name = "ブルー系ToolStripMenuItem1"
        Me.ブルー系ToolStripMenuItem1.Size = New System.Drawing.Size(161, 22)
        Me.ブルー系ToolStripMenuItem1.Text = "ブルー系"
        '
        'グリーン系ToolStripMenuItem1
        '
        Me.グリーン系ToolStripMenuItem1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.グリーン系ToolStripMenuItem1.Name = "グリーン系ToolStripMenuItem1"
        Me.グリーン系ToolStripMenuItem1.Size = New System.Drawing.Size(161, 22)
        Me.グリーン系ToolStripMenuItem1.Text = "グリーン系"
        '
        'イエロー系ToolStripMenuItem1
        '
        Me.イエロー系ToolStripMenuItem1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.イエロー系ToolStripMenuItem1.Name = "イエロー系ToolStripMenuItem1"
        Me.イエロー系ToolStripMenuItem1.Size = New System.Drawing.Size(161, 22)
        Me.イエロー系ToolStripMenuItem1.Text = "イエロー系"
        '
        'ピンク系ToolStripMenuItem1
        '
        Me.ピンク系ToolStripMenuItem1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ピンク系ToolStripMenuItem1.Name = "ピンク系ToolStripMenuItem1"
        Me.ピンク系ToolStripMenuItem1.Size = New System.Drawing.Size(161, 22)
        Me.ピンク系ToolStripMenuItem1.Text = "ピンク系"
        '
        'ダーク系ToolStripMenuItem1
        '
        Me.ダーク系ToolStripMenuItem1.BackColor = System.Drawing.Color.White
        Me.ダーク系ToolStripMenuItem1.Name = "ダーク系ToolStripMenuItem1"
        Me.ダーク系ToolStripMenuItem1.Size = New System.Drawing.Size(161, 22)
        Me.ダーク系ToolStripMenuItem1.Text = "すべての括弧除去"
        '
        'ブラック系ToolStripMenuItem1
        '
        Me.ブラック系ToolStripMenuItem1.BackColor = System.Drawing.Color.White
        Me.ブラック系ToolStripMenuItem1.ForeColor = System.Drawing.SystemColors.MenuText
        Me.ブラック系ToolStripMenuItem1.Name = "ブラック系ToolStripMenuItem1"
        Me.ブラック系ToolStripMenuItem1.Size = New System.Drawing.Size(161, 22)
        Me.ブラック系ToolStripMenuItem1.Text = "二重括弧除去"
        '
        'カスタマイズToolStripMenuItem
        '
        Me.カスタマイズToolStripMenuItem.Name = "カスタマイズToolStripMenuItem"
        Me.カスタマイズToolStripMenuItem.Size = New System.Drawing.Size(161, 22)
        Me.カスタマイズToolStripMenuItem.Text = "カスタマイズ"
        Me.カスタマイズToolStripMenuItem.Visible = False
        '
        'バージョン情報ToolStripMenuItem1
        '
        Me.バージョン情報ToolStripMenuItem1.Name = "バージョン情報ToolStripMenuItem1"
        Me.バージョン情報ToolStripMenuItem1.Size = New System.Drawing.Size(88, 20)
        Me.バージョン情報ToolStripMenuItem1.Text = "バージョン情報"
        '
        'ヘルプToolStripMenuItem
        '
        Me.ヘルプToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ユーザー登録ToolStripMenuItem, Me.条文調理師の使い方ToolStripMenuItem, Me.バージョン情報ToolStripMenuItem2, Me.更新データのチェックToolStripMenuItem})
        Me.ヘルプToolStripMenuItem.Name = "ヘルプToolStripMenuItem"
        Me.ヘルプToolStripMenuItem.Size = New System.Drawing.Size(48, 20)
        Me.ヘルプToolStripMenuItem.Text = "ヘルプ"
        '
        'ユーザー登録ToolStripMenuItem
        '
        Me.ユーザー登録ToolStripMenuItem.Name = "ユーザー登録ToolStripMenuItem"
        Me.ユーザー登録ToolStripMenuItem.Size = New System.Drawing.Size(204, 22)
        Me.ユーザー登録ToolStripMenuItem.Text = "ユーザー登録"
        '
        '条文調理師の使い方ToolStripMenuItem
        '
        Me.条文調理師の使い方ToolStripMenuItem.Image = CType(resources.GetObject("条文調理師の使い方ToolStripMenuItem.Image"), System.Drawing.Image)
        Me.条文調理師の使い方ToolStripMenuItem.Name = "条文調理師の使い方ToolStripMenuItem"
        Me.条文調理師の使い方ToolStripMenuItem.Size = New System.Drawing.Size(204, 22)
        Me.条文調理師の使い方ToolStripMenuItem.Text = "操作説明"
        Me.条文調理師の使い方ToolStripMenuItem.Visible = False
        '
        'バージョン情報ToolStripMenuItem2
        '
        Me.バージョン情報ToolStripMenuItem2.Name = "バージョン情報ToolStripMenuItem2"
        Me.バージョン情報ToolStripMenuItem2.Size = New System.Drawing.Size(204, 22)
        Me.バージョン情報ToolStripMenuItem2.Text = "条文調理師のホームページ"
        '
        '更新データのチェックToolStripMenuItem
        '
        Me.更新データのチェックToolStripMenuItem.Name = "更新データのチェックToolStripMenuItem"
        Me.更新データのチェックToolStripMenuItem.Size = New System.Drawing.Size(204, 22)
        Me.更新データのチェックToolStripMenuItem.Text = "更新データのチェック"
        Me.更新データのチェックToolStripMenuItem.Visible = False
        '
        '編集ToolStripMenuItem
        '
        Me.編集ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.選択部分のソースの取得ToolStripMenuItem, Me.選択部分のソース取得書式無ToolStripMenuItem})
        Me.編集ToolStripMenuItem.Name = "編集ToolStripMenuItem"
        Me.編集ToolStripMenuItem.Size = New System.Drawing.Size(43, 20)
        Me.編集ToolStripMenuItem.Text = "編集"
        Me.編集ToolStripMenuItem.Visible = False
        '
        '選択部分のソースの取得ToolStripMenuItem
        '
        Me.選択部分のソースの取得ToolStripMenuItem.Name = "選択部分のソースの取得ToolStripMenuItem"
        Me.選択部分のソースの取得ToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F1), System.Windows.Forms.Keys)
        Me.選択部分のソースの取得ToolStripMenuItem.Size = New System.Drawing.Size(292, 22)
        Me.選択部分のソースの取得ToolStripMenuItem.Text = "選択部分のソースの取得(書式付)"
        '
        '選択部分のソース取得書式無ToolStripMenuItem
        '
        Me.選択部分のソース取得書式無ToolStripMenuItem.Name = "選択部分のソース取得書式無ToolStripMenuItem"
        Me.選択部分のソース取得書式無ToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F2), System.Windows.Forms.Keys)
        Me.選択部分のソース取得書式無ToolStripMenuItem.Size = New System.Drawing.Size(292, 22)
        Me.選択部分のソース取得書式無ToolStripMenuItem.Text = "選択部分のソース取得(書式無)"
        '
        'RightToolStripPanel
        '
        Me.RightToolStripPanel.Location = New System.Drawing.Point(0, 0)
        Me.RightToolStripPanel.Name = "RightToolStripPanel"
        Me.RightToolStripPanel.Orientation = System.Windows.Forms.Orientation.Horizontal
        Me.RightToolStripPanel.RowMargin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.RightToolStripPanel.Size = New System.Drawing.Size(0, 0)
        '
        'LeftToolStripPanel
        '
        Me.LeftToolStripPanel.Location = New System.Drawing.Point(0, 0)
        Me.LeftToolStripPanel.Name = "LeftToolStripPanel"
        Me.LeftToolStripPanel.Orientation = System.Windows.Forms.Orientation.Horizontal
        Me.LeftToolStripPanel.RowMargin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.LeftToolStripPanel.Size = New System.Drawing.Size(0, 0)
        '
        'ContentPanel
        '
        Me.ContentPanel.AutoScroll = True
        Me.ContentPanel.ContextMenuStrip = Me.ContextMenuStrip1
        Me.ContentPanel.Size = New System.Drawing.Size(1014, 658)
        '
        'SplitContainer1
        '
        Me.SplitContainer1.ContextMenuStrip = Me.ContextMenuStrip1
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.MinimumSize = New System.Drawing.Size(400, 0)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.BackColor = System.Drawing.SystemColors.Control
        Me.SplitContainer1.Panel1.Controls.Add(Me.Button4)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Label12)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Label11)
        Me.SplitContainer1.Panel1.Controls.Add(Me.ProgressBar1)
        Me.SplitContainer1.Panel1.Controls.Add(Me.GroupBox3)
        Me.SplitContainer1.Panel1.Controls.Add(Me.GroupBox4)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Splitter1)
        Me.SplitContainer1.Panel1.Controls.Add(Me.GroupBox2)
        Me.SplitContainer1.Panel1.Controls.Add(Me.GroupBox1)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.ContextMenuStrip = Me.ContextMenuStrip1
        Me.SplitContainer1.Panel2.Controls.Add(Me.SplitContainer2)
        Me.SplitContainer1.Panel2.Controls.Add(Me.ToolStrip3)
        Me.SplitContainer1.Panel2.Controls.Add(Me.StatusStrip1)
        Me.SplitContainer1.Size = New System.Drawing.Size(1109, 693)
        Me.SplitContainer1.SplitterDistance = 200
        Me.SplitContainer1.TabIndex = 27
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(59, 644)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(75, 23)
        Me.Button4.TabIndex = 28
        Me.Button4.Text = "Button4"
        Me.Button4.UseVisualStyleBackColor = True
        Me.Button4.Visible = False
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(70, 607)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(0, 12)
        Me.Label12.TabIndex = 33
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(5, 607)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(64, 12)
        Me.Label11.TabIndex = 32
        Me.Label11.Text = "CPU使用率"
        '
        'ProgressBar1
        '
        Me.ProgressBar1.ForeColor = System.Drawing.Color.Blue
        Me.ProgressBar1.Location = New System.Drawing.Point(90, 605)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(107, 18)
        Me.ProgressBar1.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.ProgressBar1.TabIndex = 31
        '
        'GroupBox3
        '
        Me.GroupBox3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.GroupBox3.Controls.Add(Me.RadioButton3)
        Me.GroupBox3.Controls.Add(Me.RadioButton2)
        Me.GroupBox3.Controls.Add(Me.RadioButton1)
        Me.GroupBox3.Controls.Add(Me.Button3)
        Me.GroupBox3.Controls.Add(Me.Label8)
        Me.GroupBox3.Controls.Add(Me.Label7)
        Me.GroupBox3.Location = New System.Drawing.Point(5, 450)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(192, 147)
        Me.GroupBox3.TabIndex = 3
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "括弧抜き表示"
        '
        'RadioButton3
        '
        Me.RadioButton3.AutoSize = True
        Me.RadioButton3.Checked = True
        Me.RadioButton3.Location = New System.Drawing.Point(26, 121)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(143, 16)
        Me.RadioButton3.TabIndex = 22
        Me.RadioButton3.TabStop = True
        Me.RadioButton3.Text = "括弧の位置表示だけする"
        Me.RadioButton3.UseVisualStyleBackColor = True
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.Location = New System.Drawing.Point(26, 100)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(146, 16)
        Me.RadioButton2.TabIndex = 21
        Me.RadioButton2.TabStop = True
        Me.RadioButton2.Text = "括弧内の文字を＿で示す"
        Me.RadioButton2.UseVisualStyleBackColor = True
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.Location = New System.Drawing.Point(26, 79)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(143, 16)
        Me.RadioButton1.TabIndex = 20
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.Text = "括弧の位置表示をしない"
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.SystemColors.Control
        Me.Button3.Location = New System.Drawing.Point(25, 42)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(146, 32)
        Me.Button3.TabIndex = 0
        Me.Button3.Text = "括弧抜き表示(&K)"
        Me.Button3.UseVisualStyleBackColor = False
        '
        'Label8
        '
        Me.Label8.AutoEllipsis = True
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(27, 27)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(145, 12)
        Me.Label8.TabIndex = 18
        Me.Label8.Text = "括弧部分を除いて表示します"
        '
        'Label7
        '
        Me.Label7.AutoEllipsis = True
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(24, 15)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(148, 12)
        Me.Label7.TabIndex = 17
        Me.Label7.Text = "クリップボードのテキストデータを"
        '
        'GroupBox4
        '
        Me.GroupBox4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.GroupBox4.Controls.Add(Me.Button8)
        Me.GroupBox4.Controls.Add(Me.TextBox6)
        Me.GroupBox4.Controls.Add(Me.Label1)
        Me.GroupBox4.Controls.Add(Me.Label3)
        Me.GroupBox4.Controls.Add(Me.Label9)
        Me.GroupBox4.Controls.Add(Me.Label10)
        Me.GroupBox4.Controls.Add(Me.TextBox7)
        Me.GroupBox4.Controls.Add(Me.TextBox9)
        Me.GroupBox4.Controls.Add(Me.TextBox8)
        Me.GroupBox4.Controls.Add(Me.Button9)
        Me.GroupBox4.Location = New System.Drawing.Point(5, 270)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(193, 174)
        Me.GroupBox4.TabIndex = 26
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "税法通達キーワード検索表示"
        '
        'Button8
        '
        Me.Button8.BackColor = System.Drawing.SystemColors.Control
        Me.Button8.Location = New System.Drawing.Point(5, 43)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(86, 32)
        Me.Button8.TabIndex = 12
        Me.Button8.Text = "通達の選択(&3)"
        Me.Button8.UseVisualStyleBackColor = False
        '
        'TextBox6
        '
        Me.TextBox6.ForeColor = System.Drawing.Color.Black
        Me.TextBox6.Location = New System.Drawing.Point(4, 18)
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New System.Drawing.Size(183, 19)
        Me.TextBox6.TabIndex = 25
        Me.TextBox6.Text = "通達を選択してください"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(3, 145)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(19, 12)
        Me.Label1.TabIndex = 24
        Me.Label1.Text = "(3)"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(3, 120)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(19, 12)
        Me.Label3.TabIndex = 23
        Me.Label3.Text = "(2)"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(3, 95)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(19, 12)
        Me.Label9.TabIndex = 22
        Me.Label9.Text = "(1)"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(5, 78)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(53, 12)
        Me.Label10.TabIndex = 21
        Me.Label10.Text = "キーワード"
        '
        'TextBox7
        '
        Me.TextBox7.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.TextBox7.Location = New System.Drawing.Point(24, 95)
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.Size = New System.Drawing.Size(144, 19)
        Me.TextBox7.TabIndex = 0
        Me.TextBox7.WordWrap = False
        '
        'TextBox9
        '
        Me.TextBox9.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.TextBox9.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.TextBox9.Location = New System.Drawing.Point(24, 142)
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.Size = New System.Drawing.Size(144, 19)
        Me.TextBox9.TabIndex = 2
        Me.TextBox9.WordWrap = False
        '
        'TextBox8
        '
        Me.TextBox8.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.TextBox8.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.TextBox8.Location = New System.Drawing.Point(24, 120)
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.Size = New System.Drawing.Size(144, 19)
        Me.TextBox8.TabIndex = 1
        Me.TextBox8.WordWrap = False
        '
        'Button9
        '
        Me.Button9.BackColor = System.Drawing.SystemColors.Control
        Me.Button9.Location = New System.Drawing.Point(99, 43)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(88, 32)
        Me.Button9.TabIndex = 3
        Me.Button9.Text = "検索表示(&Y)"
        Me.Button9.UseVisualStyleBackColor = False
        '
        'Splitter1
        '
        Me.Splitter1.ContextMenuStrip = Me.ContextMenuStrip1
        Me.Splitter1.Location = New System.Drawing.Point(0, 0)
        Me.Splitter1.Name = "Splitter1"
        Me.Splitter1.Size = New System.Drawing.Size(3, 693)
        Me.Splitter1.TabIndex = 0
        Me.Splitter1.TabStop = False
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GroupBox2.Controls.Add(Me.ComboBox2)
        Me.GroupBox2.Controls.Add(Me.Button6)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.TextBox3)
        Me.GroupBox2.Controls.Add(Me.TextBox2)
        Me.GroupBox2.Controls.Add(Me.TextBox1)
        Me.GroupBox2.Controls.Add(Me.Button2)
        Me.GroupBox2.Location = New System.Drawing.Point(5, 94)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(193, 170)
        Me.GroupBox2.TabIndex = 2
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "法令キーワード検索表示"
        '
        'ComboBox2
        '
        Me.ComboBox2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox2.DropDownWidth = 188
        Me.ComboBox2.FormattingEnabled = True
        Me.ComboBox2.Location = New System.Drawing.Point(4, 16)
        Me.ComboBox2.MaxDropDownItems = 20
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.Size = New System.Drawing.Size(188, 20)
        Me.ComboBox2.TabIndex = 26
        '
        'Button6
        '
        Me.Button6.BackColor = System.Drawing.SystemColors.Control
        Me.Button6.Location = New System.Drawing.Point(5, 41)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(86, 32)
        Me.Button6.TabIndex = 12
        Me.Button6.Text = "法令の選択(&2)"
        Me.Button6.UseVisualStyleBackColor = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(3, 142)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(19, 12)
        Me.Label6.TabIndex = 24
        Me.Label6.Text = "(3)"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(3, 117)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(19, 12)
        Me.Label5.TabIndex = 23
        Me.Label5.Text = "(2)"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(3, 92)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(19, 12)
        Me.Label4.TabIndex = 22
        Me.Label4.Text = "(1)"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(5, 76)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(53, 12)
        Me.Label2.TabIndex = 21
        Me.Label2.Text = "キーワード"
        '
        'TextBox3
        '
        Me.TextBox3.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.TextBox3.Location = New System.Drawing.Point(25, 141)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(144, 19)
        Me.TextBox3.TabIndex = 2
        Me.TextBox3.WordWrap = False
        '
        'TextBox2
        '
        Me.TextBox2.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.TextBox2.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.TextBox2.Location = New System.Drawing.Point(25, 116)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(144, 19)
        Me.TextBox2.TabIndex = 1
        Me.TextBox2.WordWrap = False
        '
        'TextBox1
        '
        Me.TextBox1.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.TextBox1.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.TextBox1.Location = New System.Drawing.Point(25, 91)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(144, 19)
        Me.TextBox1.TabIndex = 0
        Me.TextBox1.WordWrap = False
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.SystemColors.Control
        Me.Button2.Location = New System.Drawing.Point(99, 41)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(88, 32)
        Me.Button2.TabIndex = 3
        Me.Button2.Text = "検索表示(&X)"
        Me.Button2.UseVisualStyleBackColor = False
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GroupBox1.Controls.Add(Me.ComboBox1)
        Me.GroupBox1.Controls.Add(Me.Button5)
        Me.GroupBox1.Controls.Add(Me.Button1)
        Me.GroupBox1.Location = New System.Drawing.Point(5, 7)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(193, 82)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "カラー法令の表示"
        '
        'ComboBox1
        '
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.DropDownWidth = 188
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Location = New System.Drawing.Point(4, 16)
        Me.ComboBox1.MaxDropDownItems = 20
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(188, 20)
        Me.ComboBox1.TabIndex = 12
        '
        'Button5
        '
        Me.Button5.BackColor = System.Drawing.SystemColors.Control
        Me.Button5.Location = New System.Drawing.Point(5, 42)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(86, 32)
        Me.Button5.TabIndex = 11
        Me.Button5.Text = "法令の選択(&1)"
        Me.Button5.UseVisualStyleBackColor = False
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.SystemColors.Control
        Me.Button1.Location = New System.Drawing.Point(99, 42)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(89, 32)
        Me.Button1.TabIndex = 1
        Me.Button1.Text = "法令の表示(&H)"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'SplitContainer2
        '
        Me.SplitContainer2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SplitContainer2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer2.Location = New System.Drawing.Point(0, 25)
        Me.SplitContainer2.Name = "SplitContainer2"
        '
        'SplitContainer2.Panel1
        '
        Me.SplitContainer2.Panel1.Controls.Add(Me.TreeView5)
        Me.SplitContainer2.Panel1.Controls.Add(Me.TreeView4)
        Me.SplitContainer2.Panel1.Controls.Add(Me.TreeView3)
        Me.SplitContainer2.Panel1.Controls.Add(Me.TreeView2)
        Me.SplitContainer2.Panel1.Controls.Add(Me.TreeView1)
        Me.SplitContainer2.Panel1.Controls.Add(Me.ToolStrip2)
        Me.SplitContainer2.Panel1Collapsed = True
        '
        'SplitContainer2.Panel2
        '
        Me.SplitContainer2.Panel2.Controls.Add(Me.TabControl1)
        Me.SplitContainer2.Panel2.Controls.Add(Me.ToolStrip4)
        Me.SplitContainer2.Size = New System.Drawing.Size(905, 646)
        Me.SplitContainer2.SplitterDistance = 193
        Me.SplitContainer2.SplitterWidth = 2
        Me.SplitContainer2.TabIndex = 5
        '
        'TreeView5
        '
        Me.TreeView5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TreeView5.ForeColor = System.Drawing.Color.Blue
        Me.TreeView5.FullRowSelect = True
        Me.TreeView5.Location = New System.Drawing.Point(0, 25)
        Me.TreeView5.Name = "TreeView5"
        Me.TreeView5.ShowNodeToolTips = True
        Me.TreeView5.Size = New System.Drawing.Size(189, 71)
        Me.TreeView5.TabIndex = 33
        Me.TreeView5.Visible = False
        '
        'TreeView4
        '
        Me.TreeView4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TreeView4.ForeColor = System.Drawing.Color.Blue
        Me.TreeView4.FullRowSelect = True
        Me.TreeView4.Location = New System.Drawing.Point(0, 25)
        Me.TreeView4.Name = "TreeView4"
        Me.TreeView4.ShowNodeToolTips = True
        Me.TreeView4.Size = New System.Drawing.Size(189, 71)
        Me.TreeView4.TabIndex = 32
        Me.TreeView4.Visible = False
        '
        'TreeView3
        '
        Me.TreeView3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TreeView3.ForeColor = System.Drawing.Color.Blue
        Me.TreeView3.FullRowSelect = True
        Me.TreeView3.Location = New System.Drawing.Point(0, 25)
        Me.TreeView3.Name = "TreeView3"
        Me.TreeView3.ShowNodeToolTips = True
        Me.TreeView3.Size = New System.Drawing.Size(189, 71)
        Me.TreeView3.TabIndex = 31
        Me.TreeView3.Visible = False
        '
        'TreeView2
        '
        Me.TreeView2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TreeView2.ForeColor = System.Drawing.Color.Blue
        Me.TreeView2.FullRowSelect = True
        Me.TreeView2.Location = New System.Drawing.Point(0, 25)
        Me.TreeView2.Name = "TreeView2"
        Me.TreeView2.ShowNodeToolTips = True
        Me.TreeView2.Size = New System.Drawing.Size(189, 71)
        Me.TreeView2.TabIndex = 30
        Me.TreeView2.Visible = False
        '
        'TreeView1
        '
        Me.TreeView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TreeView1.ForeColor = System.Drawing.Color.Blue
        Me.TreeView1.FullRowSelect = True
        Me.TreeView1.Location = New System.Drawing.Point(0, 25)
        Me.TreeView1.Name = "TreeView1"
        Me.TreeView1.ShowNodeToolTips = True
        Me.TreeView1.Size = New System.Drawing.Size(189, 71)
        Me.TreeView1.TabIndex = 29
        '
        'ToolStrip2
        '
        Me.ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton21, Me.ToolStripSeparator24, Me.ToolStripButton22})
        Me.ToolStrip2.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip2.Name = "ToolStrip2"
        Me.ToolStrip2.Size = New System.Drawing.Size(189, 25)
        Me.ToolStrip2.TabIndex = 0
        Me.ToolStrip2.Text = "ToolStrip2"
        '
        'ToolStripButton21
        '
        Me.ToolStripButton21.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton21.Image = CType(resources.GetObject("ToolStripButton21.Image"), System.Drawing.Image)
        Me.ToolStripButton21.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton21.Name = "ToolStripButton21"
        Me.ToolStripButton21.Size = New System.Drawing.Size(35, 22)
        Me.ToolStripButton21.Text = "展開"
        '
        'ToolStripSeparator24
        '
        Me.ToolStripSeparator24.Name = "ToolStripSeparator24"
        Me.ToolStripSeparator24.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButton22
        '
        Me.ToolStripButton22.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton22.Image = CType(resources.GetObject("ToolStripButton22.Image"), System.Drawing.Image)
        Me.ToolStripButton22.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton22.Name = "ToolStripButton22"
        Me.ToolStripButton22.Size = New System.Drawing.Size(41, 22)
        Me.ToolStripButton22.Text = "閉じる"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Location = New System.Drawing.Point(0, 25)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(901, 617)
        Me.TabControl1.TabIndex = 7
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.Transparent
        Me.TabPage1.Controls.Add(Me.WebBrowser6)
        Me.TabPage1.Controls.Add(Me.WebBrowser1)
        Me.TabPage1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(893, 591)
        Me.TabPage1.TabIndex = 0
        '
        'WebBrowser6
        '
        Me.WebBrowser6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.WebBrowser6.Location = New System.Drawing.Point(3, 3)
        Me.WebBrowser6.MinimumSize = New System.Drawing.Size(20, 20)
        Me.WebBrowser6.Name = "WebBrowser6"
        Me.WebBrowser6.Size = New System.Drawing.Size(887, 585)
        Me.WebBrowser6.TabIndex = 11
        Me.WebBrowser6.Visible = False
        '
        'WebBrowser1
        '
        Me.WebBrowser1.ContextMenuStrip = Me.ContextMenuStrip1
        Me.WebBrowser1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.WebBrowser1.IsWebBrowserContextMenuEnabled = False
        Me.WebBrowser1.Location = New System.Drawing.Point(3, 3)
        Me.WebBrowser1.MinimumSize = New System.Drawing.Size(20, 20)
        Me.WebBrowser1.Name = "WebBrowser1"
        Me.WebBrowser1.Size = New System.Drawing.Size(887, 585)
        Me.WebBrowser1.TabIndex = 10
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.WebBrowser2)
        Me.TabPage2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(893, 591)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'WebBrowser2
        '
        Me.WebBrowser2.ContextMenuStrip = Me.ContextMenuStrip1
        Me.WebBrowser2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.WebBrowser2.IsWebBrowserContextMenuEnabled = False
        Me.WebBrowser2.Location = New System.Drawing.Point(3, 3)
        Me.WebBrowser2.MinimumSize = New System.Drawing.Size(20, 20)
        Me.WebBrowser2.Name = "WebBrowser2"
        Me.WebBrowser2.Size = New System.Drawing.Size(887, 585)
        Me.WebBrowser2.TabIndex = 0
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.WebBrowser3)
        Me.TabPage3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(893, 591)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'WebBrowser3
        '
        Me.WebBrowser3.ContextMenuStrip = Me.ContextMenuStrip1
        Me.WebBrowser3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.WebBrowser3.IsWebBrowserContextMenuEnabled = False
        Me.WebBrowser3.Location = New System.Drawing.Point(0, 0)
        Me.WebBrowser3.MinimumSize = New System.Drawing.Size(20, 20)
        Me.WebBrowser3.Name = "WebBrowser3"
        Me.WebBrowser3.Size = New System.Drawing.Size(893, 591)
        Me.WebBrowser3.TabIndex = 0
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.WebBrowser4)
        Me.TabPage4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(893, 591)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'WebBrowser4
        '
        Me.WebBrowser4.ContextMenuStrip = Me.ContextMenuStrip1
        Me.WebBrowser4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.WebBrowser4.IsWebBrowserContextMenuEnabled = False
        Me.WebBrowser4.Location = New System.Drawing.Point(0, 0)
        Me.WebBrowser4.MinimumSize = New System.Drawing.Size(20, 20)
        Me.WebBrowser4.Name = "WebBrowser4"
        Me.WebBrowser4.Size = New System.Drawing.Size(893, 591)
        Me.WebBrowser4.TabIndex = 0
        '
        'TabPage5
        '
        Me.TabPage5.BackColor = System.Drawing.Color.Transparent
        Me.TabPage5.Controls.Add(Me.WebBrowser5)
        Me.TabPage5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TabPage5.Location = New System.Drawing.Point(4, 22)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(893, 591)
        Me.TabPage5.TabIndex = 4
        '
        'WebBrowser5
        '
        Me.WebBrowser5.ContextMenuStrip = Me.ContextMenuStrip1
        Me.WebBrowser5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.WebBrowser5.IsWebBrowserContextMenuEnabled = False
        Me.WebBrowser5.Location = New System.Drawing.Point(0, 0)
        Me.WebBrowser5.MinimumSize = New System.Drawing.Size(20, 20)
        Me.WebBrowser5.Name = "WebBrowser5"
        Me.WebBrowser5.Size = New System.Drawing.Size(893, 591)
        Me.WebBrowser5.TabIndex = 0
        '
        'ToolStrip4
        '
        Me.ToolStrip4.BackColor = System.Drawing.SystemColors.Control
        Me.ToolStrip4.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton31, Me.ToolStripSeparator30, Me.ToolStripButton23, Me.ToolStripSplitButton1, Me.ToolStripSplitButton2, Me.ToolStripButton24, Me.ToolStripButton27, Me.ToolStripButton25, Me.ToolStripButton26, Me.ToolStripSeparator28, Me.ToolStripSeparator31, Me.ToolStripButton28, Me.ToolStripButton29, Me.ToolStripButton32, Me.ToolStripTextBox11, Me.ToolStripButton30, Me.ToolStripSeparator32, Me.ToolStripButton33, Me.ToolStripSeparator29})
        Me.ToolStrip4.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip4.Name = "ToolStrip4"
        Me.ToolStrip4.Size = New System.Drawing.Size(901, 25)
        Me.ToolStrip4.TabIndex = 6
        Me.ToolStrip4.Text = "ToolStrip4"
        '
        'ToolStripButton31
        '
        Me.ToolStripButton31.BackColor = System.Drawing.SystemColors.Control
        Me.ToolStripButton31.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton31.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton31.Name = "ToolStripButton31"
        Me.ToolStripButton31.Size = New System.Drawing.Size(79, 22)
        Me.ToolStripButton31.Text = "編集モード(&E)"
        '
        'ToolStripSeparator30
        '
        Me.ToolStripSeparator30.Name = "ToolStripSeparator30"
        Me.ToolStripSeparator30.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButton23
        '
        Me.ToolStripButton23.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton23.Image = CType(resources.GetObject("ToolStripButton23.Image"), System.Drawing.Image)
        Me.ToolStripButton23.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton23.Name = "ToolStripButton23"
        Me.ToolStripButton23.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton23.Text = "別名で保存"
        Me.ToolStripButton23.Visible = False
        '
        'ToolStripSplitButton1
        '
        Me.ToolStripSplitButton1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.赤ToolStripMenuItem, Me.青ToolStripMenuItem, Me.緑ToolStripMenuItem, Me.白ToolStripMenuItem})
        Me.ToolStripSplitButton1.Image = CType(resources.GetObject("ToolStripSplitButton1.Image"), System.Drawing.Image)
        Me.ToolStripSplitButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripSplitButton1.Name = "ToolStripSplitButton1"
        Me.ToolStripSplitButton1.Size = New System.Drawing.Size(75, 22)
        Me.ToolStripSplitButton1.Text = "文字色"
        Me.ToolStripSplitButton1.ToolTipText = "赤"
        '
        '赤ToolStripMenuItem
        '
        Me.赤ToolStripMenuItem.BackColor = System.Drawing.SystemColors.Control
        Me.赤ToolStripMenuItem.ForeColor = System.Drawing.Color.Red
        Me.赤ToolStripMenuItem.Name = "赤ToolStripMenuItem"
        Me.赤ToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.D0), System.Windows.Forms.Keys)
        Me.赤ToolStripMenuItem.Size = New System.Drawing.Size(131, 22)
        Me.赤ToolStripMenuItem.Text = "赤"
        '
        '青ToolStripMenuItem
        '
        Me.青ToolStripMenuItem.ForeColor = System.Drawing.Color.Blue
        Me.青ToolStripMenuItem.Name = "青ToolStripMenuItem"
        Me.青ToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.D1), System.Windows.Forms.Keys)
        Me.青ToolStripMenuItem.Size = New System.Drawing.Size(131, 22)
        Me.青ToolStripMenuItem.Text = "青"
        '
        '緑ToolStripMenuItem
        '
        Me.緑ToolStripMenuItem.ForeColor = System.Drawing.Color.Black
        Me.緑ToolStripMenuItem.Name = "緑ToolStripMenuItem"
        Me.緑ToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.D2), System.Windows.Forms.Keys)
        Me.緑ToolStripMenuItem.Size = New System.Drawing.Size(131, 22)
        Me.緑ToolStripMenuItem.Text = "黒"
        '
        '白ToolStripMenuItem
        '
        Me.白ToolStripMenuItem.BackColor = System.Drawing.SystemColors.AppWorkspace
        Me.白ToolStripMenuItem.ForeColor = System.Drawing.Color.White
        Me.白ToolStripMenuItem.Name = "白ToolStripMenuItem"
        Me.白ToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.D3), System.Windows.Forms.Keys)
        Me.白ToolStripMenuItem.Size = New System.Drawing.Size(131, 22)
        Me.白ToolStripMenuItem.Text = "白"
        '
        'ToolStripSplitButton2
        '
        Me.ToolStripSplitButton2.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.黄色ToolStripMenuItem, Me.ピンクToolStripMenuItem, Me.黄緑ToolStripMenuItem, Me.水色ToolStripMenuItem, Me.グレーToolStripMenuItem, Me.オレンジToolStripMenuItem, Me.黒ToolStripMenuItem})
        Me.ToolStripSplitButton2.Image = CType(resources.GetObject("ToolStripSplitButton2.Image"), System.Drawing.Image)
        Me.ToolStripSplitButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripSplitButton2.Name = "ToolStripSplitButton2"
        Me.ToolStripSplitButton2.Size = New System.Drawing.Size(75, 22)
        Me.ToolStripSplitButton2.Text = "背景色"
        Me.ToolStripSplitButton2.ToolTipText = "黄色"
        '
        '黄色ToolStripMenuItem
        '
        Me.黄色ToolStripMenuItem.BackColor = System.Drawing.Color.Yellow
        Me.黄色ToolStripMenuItem.Name = "黄色ToolStripMenuItem"
        Me.黄色ToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.D4), System.Windows.Forms.Keys)
        Me.黄色ToolStripMenuItem.Size = New System.Drawing.Size(156, 22)
        Me.黄色ToolStripMenuItem.Text = "黄色"
        '
        'ピンクToolStripMenuItem
        '
        Me.ピンクToolStripMenuItem.BackColor = System.Drawing.Color.Pink
        Me.ピンクToolStripMenuItem.Name = "ピンクToolStripMenuItem"
        Me.ピンクToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.D5), System.Windows.Forms.Keys)
        Me.ピンクToolStripMenuItem.Size = New System.Drawing.Size(156, 22)
        Me.ピンクToolStripMenuItem.Text = "ピンク"
        '
        '黄緑ToolStripMenuItem
        '
        Me.黄緑ToolStripMenuItem.BackColor = System.Drawing.Color.GreenYellow
        Me.黄緑ToolStripMenuItem.Name = "黄緑ToolStripMenuItem"
        Me.黄緑ToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.D6), System.Windows.Forms.Keys)
        Me.黄緑ToolStripMenuItem.Size = New System.Drawing.Size(156, 22)
        Me.黄緑ToolStripMenuItem.Text = "黄緑"
        '
        '水色ToolStripMenuItem
        '
        Me.水色ToolStripMenuItem.BackColor = System.Drawing.Color.Cyan
        Me.水色ToolStripMenuItem.Name = "水色ToolStripMenuItem"
        Me.水色ToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.D7), System.Windows.Forms.Keys)
        Me.水色ToolStripMenuItem.Size = New System.Drawing.Size(156, 22)
        Me.水色ToolStripMenuItem.Text = "水色"
        '
        'グレーToolStripMenuItem
        '
        Me.グレーToolStripMenuItem.BackColor = System.Drawing.Color.Silver
        Me.グレーToolStripMenuItem.Name = "グレーToolStripMenuItem"
        Me.グレーToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.D8), System.Windows.Forms.Keys)
        Me.グレーToolStripMenuItem.Size = New System.Drawing.Size(156, 22)
        Me.グレーToolStripMenuItem.Text = "グレー"
        '
        'オレンジToolStripMenuItem
        '
        Me.オレンジToolStripMenuItem.BackColor = System.Drawing.Color.DarkOrange
        Me.オレンジToolStripMenuItem.Name = "オレンジToolStripMenuItem"
        Me.オレンジToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.D9), System.Windows.Forms.Keys)
        Me.オレンジToolStripMenuItem.Size = New System.Drawing.Size(156, 22)
        Me.オレンジToolStripMenuItem.Text = "オレンジ"
        '
        '黒ToolStripMenuItem
        '
        Me.黒ToolStripMenuItem.BackColor = System.Drawing.Color.Black
        Me.黒ToolStripMenuItem.ForeColor = System.Drawing.Color.White
        Me.黒ToolStripMenuItem.Name = "黒ToolStripMenuItem"
        Me.黒ToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.D0), System.Windows.Forms.Keys)
        Me.黒ToolStripMenuItem.Size = New System.Drawing.Size(156, 22)
        Me.黒ToolStripMenuItem.Text = "黒"
        '
        'ToolStripButton24
        '
        Me.ToolStripButton24.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton24.Image = CType(resources.GetObject("ToolStripButton24.Image"), System.Drawing.Image)
        Me.ToolStripButton24.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton24.Name = "ToolStripButton24"
        Me.ToolStripButton24.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton24.Text = "太字"
        '
        'ToolStripButton27
        '
        Me.ToolStripButton27.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton27.Image = CType(resources.GetObject("ToolStripButton27.Image"), System.Drawing.Image)
        Me.ToolStripButton27.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton27.Name = "ToolStripButton27"
        Me.ToolStripButton27.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton27.Text = "書式の消去"
        '
        'ToolStripButton25
        '
        Me.ToolStripButton25.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton25.Image = CType(resources.GetObject("ToolStripButton25.Image"), System.Drawing.Image)
        Me.ToolStripButton25.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton25.Name = "ToolStripButton25"
        Me.ToolStripButton25.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton25.Text = "斜体"
        '
        'ToolStripButton26
        '
        Me.ToolStripButton26.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton26.Image = CType(resources.GetObject("ToolStripButton26.Image"), System.Drawing.Image)
        Me.ToolStripButton26.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton26.Name = "ToolStripButton26"
        Me.ToolStripButton26.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton26.Text = "下線"
        '
        'ToolStripSeparator28
        '
        Me.ToolStripSeparator28.Name = "ToolStripSeparator28"
        Me.ToolStripSeparator28.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripSeparator31
        '
        Me.ToolStripSeparator31.Name = "ToolStripSeparator31"
        Me.ToolStripSeparator31.Size = New System.Drawing.Size(6, 25)
        Me.ToolStripSeparator31.Visible = False
        '
        'ToolStripButton28
        '
        Me.ToolStripButton28.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton28.Image = CType(resources.GetObject("ToolStripButton28.Image"), System.Drawing.Image)
        Me.ToolStripButton28.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton28.Name = "ToolStripButton28"
        Me.ToolStripButton28.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton28.Text = "ブックマーク"
        Me.ToolStripButton28.Visible = False
        '
        'ToolStripButton29
        '
        Me.ToolStripButton29.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton29.Image = CType(resources.GetObject("ToolStripButton29.Image"), System.Drawing.Image)
        Me.ToolStripButton29.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton29.Name = "ToolStripButton29"
        Me.ToolStripButton29.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton29.Text = "ブックマークリストの表示"
        Me.ToolStripButton29.Visible = False
        '
        'ToolStripButton32
        '
        Me.ToolStripButton32.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton32.Image = CType(resources.GetObject("ToolStripButton32.Image"), System.Drawing.Image)
        Me.ToolStripButton32.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton32.Name = "ToolStripButton32"
        Me.ToolStripButton32.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton32.Text = "法令内検索"
        '
        'ToolStripTextBox11
        '
        Me.ToolStripTextBox11.Name = "ToolStripTextBox11"
        Me.ToolStripTextBox11.Size = New System.Drawing.Size(100, 25)
        Me.ToolStripTextBox11.Visible = False
        '
        'ToolStripButton30
        '
        Me.ToolStripButton30.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton30.Image = CType(resources.GetObject("ToolStripButton30.Image"), System.Drawing.Image)
        Me.ToolStripButton30.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton30.Name = "ToolStripButton30"
        Me.ToolStripButton30.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton30.Text = "ToolStripButton30"
        Me.ToolStripButton30.Visible = False
        '
        'ToolStripSeparator32
        '
        Me.ToolStripSeparator32.Name = "ToolStripSeparator32"
        Me.ToolStripSeparator32.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButton33
        '
        Me.ToolStripButton33.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton33.Image = CType(resources.GetObject("ToolStripButton33.Image"), System.Drawing.Image)
        Me.ToolStripButton33.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton33.Name = "ToolStripButton33"
        Me.ToolStripButton33.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton33.Text = "法令の初期化"
        '
        'ToolStripSeparator29
        '
        Me.ToolStripSeparator29.Name = "ToolStripSeparator29"
        Me.ToolStripSeparator29.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStrip3
        '
        Me.ToolStrip3.BackColor = System.Drawing.SystemColors.Control
        Me.ToolStrip3.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.ToolStrip3.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton3, Me.ToolStripLabel3, Me.ToolStripTextBox5, Me.ToolStripLabel4, Me.ToolStripTextBox6, Me.ToolStripLabel5, Me.ToolStripTextBox7, Me.ToolStripSeparator19, Me.ToolStripLabel6, Me.ToolStripTextBox8, Me.ToolStripLabel7, Me.ToolStripSeparator20, Me.ToolStripLabel8, Me.ToolStripTextBox9, Me.ToolStripLabel9, Me.ToolStripTextBox10, Me.ToolStripSeparator21, Me.ToolStripButton2, Me.ToolStripSeparator18, Me.ToolStripButton4, Me.ToolStripSeparator22, Me.ToolStripButton5, Me.ToolStripSeparator25, Me.ToolStripButton10, Me.ToolStripSeparator26})
        Me.ToolStrip3.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip3.Name = "ToolStrip3"
        Me.ToolStrip3.Size = New System.Drawing.Size(905, 25)
        Me.ToolStrip3.TabIndex = 4
        Me.ToolStrip3.Text = "ToolStrip3"
        '
        'ToolStripButton3
        '
        Me.ToolStripButton3.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.ToolStripButton3.Image = CType(resources.GetObject("ToolStripButton3.Image"), System.Drawing.Image)
        Me.ToolStripButton3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton3.Name = "ToolStripButton3"
        Me.ToolStripButton3.Size = New System.Drawing.Size(68, 22)
        Me.ToolStripButton3.Text = "消去(&E)"
        '
        'ToolStripLabel3
        '
        Me.ToolStripLabel3.Name = "ToolStripLabel3"
        Me.ToolStripLabel3.Size = New System.Drawing.Size(19, 22)
        Me.ToolStripLabel3.Text = "第"
        '
        'ToolStripTextBox5
        '
        Me.ToolStripTextBox5.BackColor = System.Drawing.Color.LightCyan
        Me.ToolStripTextBox5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ToolStripTextBox5.MaxLength = 4
        Me.ToolStripTextBox5.Name = "ToolStripTextBox5"
        Me.ToolStripTextBox5.Size = New System.Drawing.Size(30, 25)
        '
        'ToolStripLabel4
        '
        Me.ToolStripLabel4.Name = "ToolStripLabel4"
        Me.ToolStripLabel4.Size = New System.Drawing.Size(29, 22)
        Me.ToolStripLabel4.Text = "条の"
        '
        'ToolStripTextBox6
        '
        Me.ToolStripTextBox6.BackColor = System.Drawing.Color.LightCyan
        Me.ToolStripTextBox6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ToolStripTextBox6.MaxLength = 2
        Me.ToolStripTextBox6.Name = "ToolStripTextBox6"
        Me.ToolStripTextBox6.Size = New System.Drawing.Size(20, 25)
        '
        'ToolStripLabel5
        '
        Me.ToolStripLabel5.Name = "ToolStripLabel5"
        Me.ToolStripLabel5.Size = New System.Drawing.Size(17, 22)
        Me.ToolStripLabel5.Text = "の"
        '
        'ToolStripTextBox7
        '
        Me.ToolStripTextBox7.BackColor = System.Drawing.Color.LightCyan
        Me.ToolStripTextBox7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ToolStripTextBox7.MaxLength = 2
        Me.ToolStripTextBox7.Name = "ToolStripTextBox7"
        Me.ToolStripTextBox7.Size = New System.Drawing.Size(20, 25)
        '
        'ToolStripSeparator19
        '
        Me.ToolStripSeparator19.Name = "ToolStripSeparator19"
        Me.ToolStripSeparator19.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripLabel6
        '
        Me.ToolStripLabel6.BackColor = System.Drawing.Color.LightGray
        Me.ToolStripLabel6.Name = "ToolStripLabel6"
        Me.ToolStripLabel6.Size = New System.Drawing.Size(19, 22)
        Me.ToolStripLabel6.Text = "第"
        '
        'ToolStripTextBox8
        '
        Me.ToolStripTextBox8.BackColor = System.Drawing.Color.LightYellow
        Me.ToolStripTextBox8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ToolStripTextBox8.MaxLength = 2
        Me.ToolStripTextBox8.Name = "ToolStripTextBox8"
        Me.ToolStripTextBox8.Size = New System.Drawing.Size(20, 25)
        '
        'ToolStripLabel7
        '
        Me.ToolStripLabel7.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.ToolStripLabel7.Name = "ToolStripLabel7"
        Me.ToolStripLabel7.Size = New System.Drawing.Size(19, 22)
        Me.ToolStripLabel7.Text = "項"
        '
        'ToolStripSeparator20
        '
        Me.ToolStripSeparator20.Name = "ToolStripSeparator20"
        Me.ToolStripSeparator20.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripLabel8
        '
        Me.ToolStripLabel8.Name = "ToolStripLabel8"
        Me.ToolStripLabel8.Size = New System.Drawing.Size(19, 22)
        Me.ToolStripLabel8.Text = "第"
        '
        'ToolStripTextBox9
        '
        Me.ToolStripTextBox9.BackColor = System.Drawing.Color.MistyRose
        Me.ToolStripTextBox9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ToolStripTextBox9.MaxLength = 2
        Me.ToolStripTextBox9.Name = "ToolStripTextBox9"
        Me.ToolStripTextBox9.Size = New System.Drawing.Size(20, 25)
        '
        'ToolStripLabel9
        '
        Me.ToolStripLabel9.BackColor = System.Drawing.SystemColors.ControlLight
        Me.ToolStripLabel9.Name = "ToolStripLabel9"
        Me.ToolStripLabel9.Size = New System.Drawing.Size(29, 22)
        Me.ToolStripLabel9.Text = "号の"
        '
        'ToolStripTextBox10
        '
        Me.ToolStripTextBox10.BackColor = System.Drawing.Color.MistyRose
        Me.ToolStripTextBox10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ToolStripTextBox10.MaxLength = 2
        Me.ToolStripTextBox10.Name = "ToolStripTextBox10"
        Me.ToolStripTextBox10.Size = New System.Drawing.Size(20, 25)
        '
        'ToolStripSeparator21
        '
        Me.ToolStripSeparator21.Name = "ToolStripSeparator21"
        Me.ToolStripSeparator21.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButton2
        '
        Me.ToolStripButton2.BackColor = System.Drawing.SystemColors.ControlLight
        Me.ToolStripButton2.Image = CType(resources.GetObject("ToolStripButton2.Image"), System.Drawing.Image)
        Me.ToolStripButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Size = New System.Drawing.Size(78, 22)
        Me.ToolStripButton2.Text = "ジャンプ(&J)"
        '
        'ToolStripSeparator18
        '
        Me.ToolStripSeparator18.BackColor = System.Drawing.Color.Red
        Me.ToolStripSeparator18.ForeColor = System.Drawing.Color.Brown
        Me.ToolStripSeparator18.Name = "ToolStripSeparator18"
        Me.ToolStripSeparator18.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButton4
        '
        Me.ToolStripButton4.BackColor = System.Drawing.Color.Salmon
        Me.ToolStripButton4.Image = CType(resources.GetObject("ToolStripButton4.Image"), System.Drawing.Image)
        Me.ToolStripButton4.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton4.Name = "ToolStripButton4"
        Me.ToolStripButton4.Size = New System.Drawing.Size(147, 22)
        Me.ToolStripButton4.Text = "政令・規則関連表示(&R)"
        '
        'ToolStripSeparator22
        '
        Me.ToolStripSeparator22.Name = "ToolStripSeparator22"
        Me.ToolStripSeparator22.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButton5
        '
        Me.ToolStripButton5.CheckOnClick = True
        Me.ToolStripButton5.Image = CType(resources.GetObject("ToolStripButton5.Image"), System.Drawing.Image)
        Me.ToolStripButton5.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton5.Name = "ToolStripButton5"
        Me.ToolStripButton5.Size = New System.Drawing.Size(135, 22)
        Me.ToolStripButton5.Text = "コンテキストメニュー(&M)"
        '
        'ToolStripSeparator25
        '
        Me.ToolStripSeparator25.Name = "ToolStripSeparator25"
        Me.ToolStripSeparator25.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButton10
        '
        Me.ToolStripButton10.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton10.Image = CType(resources.GetObject("ToolStripButton10.Image"), System.Drawing.Image)
        Me.ToolStripButton10.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton10.Name = "ToolStripButton10"
        Me.ToolStripButton10.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton10.Text = "セレクトエリアの表示の切替え"
        Me.ToolStripButton10.ToolTipText = "セレクトエリアの表示の切替え"
        '
        'ToolStripSeparator26
        '
        Me.ToolStripSeparator26.Name = "ToolStripSeparator26"
        Me.ToolStripSeparator26.Size = New System.Drawing.Size(6, 25)
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripProgressBar2, Me.ToolStripStatusLabel1, Me.ToolStripStatusLabel2})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 671)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(905, 22)
        Me.StatusStrip1.TabIndex = 2
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripProgressBar2
        '
        Me.ToolStripProgressBar2.ForeColor = System.Drawing.Color.Magenta
        Me.ToolStripProgressBar2.Name = "ToolStripProgressBar2"
        Me.ToolStripProgressBar2.Size = New System.Drawing.Size(150, 16)
        Me.ToolStripProgressBar2.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.ToolStripProgressBar2.Visible = False
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(0, 17)
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(0, 17)
        '
        'ToolStripContainer1
        '
        Me.ToolStripContainer1.ContentPanel.AutoScroll = True
        Me.ToolStripContainer1.ContentPanel.ContextMenuStrip = Me.ContextMenuStrip1
        Me.ToolStripContainer1.ContentPanel.Controls.Add(Me.SplitContainer1)
        Me.ToolStripContainer1.ContentPanel.Size = New System.Drawing.Size(1109, 693)
        Me.ToolStripContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ToolStripContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStripContainer1.Name = "ToolStripContainer1"
        Me.ToolStripContainer1.Size = New System.Drawing.Size(1109, 742)
        Me.ToolStripContainer1.TabIndex = 10
        Me.ToolStripContainer1.Text = "ToolStripContainer1"
        '
        'ToolStripContainer1.TopToolStripPanel
        '
        Me.ToolStripContainer1.TopToolStripPanel.Controls.Add(Me.MenuStrip1)
        Me.ToolStripContainer1.TopToolStripPanel.Controls.Add(Me.ToolStrip1)
        '
        'ToolStrip1
        '
        Me.ToolStrip1.AllowItemReorder = True
        Me.ToolStrip1.CanOverflow = False
        Me.ToolStrip1.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStrip1.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton20, Me.ToolStripSeparator16, Me.ToolStripButton12, Me.ToolStripButton13, Me.ToolStripSeparator10, Me.ToolStripTextBox3, Me.ToolStripButton11, Me.ToolStripSeparator12, Me.ToolStripLabel2, Me.ToolStripButton14, Me.ToolStripButton15, Me.ToolStripSeparator11, Me.ToolStripButton16, Me.ToolStripSeparator15, Me.ToolStripButton19, Me.ToolStripSeparator13, Me.ToolStripButton17, Me.ToolStripSeparator14, Me.ToolStripTextBox4, Me.ToolStripButton18, Me.ToolStripSeparator23, Me.ToolStripButton1})
        Me.ToolStrip1.Location = New System.Drawing.Point(3, 24)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(1054, 25)
        Me.ToolStrip1.TabIndex = 1
        '
        'ToolStripButton20
        '
        Me.ToolStripButton20.BackColor = System.Drawing.SystemColors.Control
        Me.ToolStripButton20.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton20.Image = CType(resources.GetObject("ToolStripButton20.Image"), System.Drawing.Image)
        Me.ToolStripButton20.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton20.Name = "ToolStripButton20"
        Me.ToolStripButton20.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton20.Text = "TOP"
        '
        'ToolStripSeparator16
        '
        Me.ToolStripSeparator16.Name = "ToolStripSeparator16"
        Me.ToolStripSeparator16.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButton12
        '
        Me.ToolStripButton12.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton12.Image = CType(resources.GetObject("ToolStripButton12.Image"), System.Drawing.Image)
        Me.ToolStripButton12.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton12.Name = "ToolStripButton12"
        Me.ToolStripButton12.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton12.Text = "戻る(&B)"
        Me.ToolStripButton12.Visible = False
        '
        'ToolStripButton13
        '
        Me.ToolStripButton13.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton13.Image = CType(resources.GetObject("ToolStripButton13.Image"), System.Drawing.Image)
        Me.ToolStripButton13.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton13.Name = "ToolStripButton13"
        Me.ToolStripButton13.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton13.Text = "進む(&F)"
        Me.ToolStripButton13.Visible = False
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(6, 25)
        Me.ToolStripSeparator10.Visible = False
        '
        'ToolStripTextBox3
        '
        Me.ToolStripTextBox3.MaxLength = 20
        Me.ToolStripTextBox3.Name = "ToolStripTextBox3"
        Me.ToolStripTextBox3.Size = New System.Drawing.Size(100, 25)
        Me.ToolStripTextBox3.Visible = False
        '
        'ToolStripButton11
        '
        Me.ToolStripButton11.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton11.Image = CType(resources.GetObject("ToolStripButton11.Image"), System.Drawing.Image)
        Me.ToolStripButton11.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton11.Name = "ToolStripButton11"
        Me.ToolStripButton11.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton11.Text = "ハイライト表示(&H)"
        Me.ToolStripButton11.Visible = False
        '
        'ToolStripSeparator12
        '
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        Me.ToolStripSeparator12.Size = New System.Drawing.Size(6, 25)
        Me.ToolStripSeparator12.Visible = False
        '
        'ToolStripLabel2
        '
        Me.ToolStripLabel2.Name = "ToolStripLabel2"
        Me.ToolStripLabel2.Size = New System.Drawing.Size(60, 22)
        Me.ToolStripLabel2.Text = "文字サイズ"
        '
        'ToolStripButton14
        '
        Me.ToolStripButton14.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton14.Image = CType(resources.GetObject("ToolStripButton14.Image"), System.Drawing.Image)
        Me.ToolStripButton14.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton14.Name = "ToolStripButton14"
        Me.ToolStripButton14.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton14.Text = "フォント小(&S)"
        '
        'ToolStripButton15
        '
        Me.ToolStripButton15.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton15.Image = CType(resources.GetObject("ToolStripButton15.Image"), System.Drawing.Image)
        Me.ToolStripButton15.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton15.Name = "ToolStripButton15"
        Me.ToolStripButton15.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton15.Text = "フォント大(&L)"
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStripSeparator11.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButton16
        '
        Me.ToolStripButton16.Image = CType(resources.GetObject("ToolStripButton16.Image"), System.Drawing.Image)
        Me.ToolStripButton16.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton16.Name = "ToolStripButton16"
        Me.ToolStripButton16.Size = New System.Drawing.Size(93, 22)
        Me.ToolStripButton16.Text = "目次表示(&V)"
        '
        'ToolStripSeparator15
        '
        Me.ToolStripSeparator15.Name = "ToolStripSeparator15"
        Me.ToolStripSeparator15.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButton19
        '
        Me.ToolStripButton19.Image = CType(resources.GetObject("ToolStripButton19.Image"), System.Drawing.Image)
        Me.ToolStripButton19.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton19.Name = "ToolStripButton19"
        Me.ToolStripButton19.Size = New System.Drawing.Size(92, 22)
        Me.ToolStripButton19.Text = "並列表示(&P)"
        Me.ToolStripButton19.ToolTipText = "別ウィンドウで並列表示フォームを開きます。"
        '
        'ToolStripSeparator13
        '
        Me.ToolStripSeparator13.Name = "ToolStripSeparator13"
        Me.ToolStripSeparator13.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButton17
        '
        Me.ToolStripButton17.Image = CType(resources.GetObject("ToolStripButton17.Image"), System.Drawing.Image)
        Me.ToolStripButton17.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton17.Name = "ToolStripButton17"
        Me.ToolStripButton17.Size = New System.Drawing.Size(118, 22)
        Me.ToolStripButton17.Text = "カラー･データ化(&C)"
        Me.ToolStripButton17.ToolTipText = "法令データ提供システムの法令のみカラー･データ化できます。"
        '
        'ToolStripSeparator14
        '
        Me.ToolStripSeparator14.Name = "ToolStripSeparator14"
        Me.ToolStripSeparator14.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripTextBox4
        '
        Me.ToolStripTextBox4.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.ToolStripTextBox4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ToolStripTextBox4.ForeColor = System.Drawing.Color.Blue
        Me.ToolStripTextBox4.MaxLength = 20
        Me.ToolStripTextBox4.Name = "ToolStripTextBox4"
        Me.ToolStripTextBox4.Size = New System.Drawing.Size(100, 25)
        Me.ToolStripTextBox4.Text = "ここに法令名を入力"
        Me.ToolStripTextBox4.ToolTipText = "検索する法令名を入力します"
        '
        'ToolStripButton18
        '
        Me.ToolStripButton18.BackColor = System.Drawing.Color.Gold
        Me.ToolStripButton18.Image = CType(resources.GetObject("ToolStripButton18.Image"), System.Drawing.Image)
        Me.ToolStripButton18.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton18.Name = "ToolStripButton18"
        Me.ToolStripButton18.Size = New System.Drawing.Size(183, 22)
        Me.ToolStripButton18.Text = "法令データ提供システム検索(&S)"
        '
        'ToolStripSeparator23
        '
        Me.ToolStripSeparator23.Name = "ToolStripSeparator23"
        Me.ToolStripSeparator23.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.Image = CType(resources.GetObject("ToolStripButton1.Image"), System.Drawing.Image)
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(75, 22)
        Me.ToolStripButton1.Text = "操作説明"
        Me.ToolStripButton1.ToolTipText = "メイン画面に操作説明を表示します"
        Me.ToolStripButton1.Visible = False
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.ClientSize = New System.Drawing.Size(1109, 742)
        Me.ContextMenuStrip = Me.ContextMenuStrip1
        Me.Controls.Add(Me.ToolStripContainer1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.IsMdiContainer = True
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "条 文 調 理 師 Ver5"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.ContextMenuStrip1.ResumeLayout(False)
        CType(Me.PerformanceCounter1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip2.ResumeLayout(False)
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel1.PerformLayout()
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.Panel2.PerformLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.SplitContainer2.Panel1.ResumeLayout(False)
        Me.SplitContainer2.Panel1.PerformLayout()
        Me.SplitContainer2.Panel2.ResumeLayout(False)
        Me.SplitContainer2.Panel2.PerformLayout()
        CType(Me.SplitContainer2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer2.ResumeLayout(False)
        Me.ToolStrip2.ResumeLayout(False)
        Me.ToolStrip2.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage5.ResumeLayout(False)
        Me.ToolStrip4.ResumeLayout(False)
        Me.ToolStrip4.PerformLayout()
        Me.ToolStrip3.ResumeLayout(False)
        Me.ToolStrip3.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ToolStripContainer1.ContentPanel.ResumeLayout(False)
        Me.ToolStripContainer1.TopToolStripPanel.ResumeLayout(False)
        Me.ToolStripContainer1.TopToolStripPanel.PerformLayout()
        Me.ToolStripContainer1.ResumeLayout(False)
        Me.ToolStripContainer1.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
