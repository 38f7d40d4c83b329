Partial Class mFrmMT1204 
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblレジ番号 = New System.Windows.Forms.Label
        Me.lblレジ名_漢字 = New System.Windows.Forms.Label
        Me.lbl送受信休止 = New System.Windows.Forms.Label
        Me.lblコンピューター名 = New System.Windows.Forms.Label
        Me.CntFP = New cntFkeyPanel.cntFkeyPanel
        Me.lblMemo1 = New System.Windows.Forms.Label
        Me.lbl送受信休止コメント = New System.Windows.Forms.Label
        Me.CntHP = New cntHaedPanel.cntHeadPanel
        Me.lbl処理区分 = New System.Windows.Forms.Label
        Me.txtコンピューター名 = New NnsTextBox.NnsTextBox
        Me.txt送受信休止 = New NnsTextBox.NnsTextBox
        Me.txtレジ名_漢字 = New NnsTextBox.NnsTextBox
        Me.txtレジ番号 = New NnsTextBox.NnsTextBox
        Me.lbl端末タイプ = New System.Windows.Forms.Label
        Me.txt端末タイプ = New NnsTextBox.NnsTextBox
        Me.lbl受信ディレクトリー = New System.Windows.Forms.Label
        Me.txt受信ディレクトリー = New NnsTextBox.NnsTextBox
        Me.lbl最終受信日 = New System.Windows.Forms.Label
        Me.txt最終受信日 = New NnsTextBox.NnsTextBox
        Me.lbl最終受信時間 = New System.Windows.Forms.Label
        Me.txt最終受信時間 = New NnsTextBox.NnsTextBox
        Me.lbl最終受信ステータスコメント = New System.Windows.Forms.Label
        Me.lbl最終受信ステータス = New System.Windows.Forms.Label
        Me.txt最終受信ステータス = New NnsTextBox.NnsTextBox
        Me.lbl最終受信ＣＮＴ = New System.Windows.Forms.Label
        Me.txt最終受信ＣＮＴ = New NnsTextBox.NnsTextBox
        Me.lbl最終ＥＯＤ日 = New System.Windows.Forms.Label
        Me.txt最終ＥＯＤ日 = New NnsTextBox.NnsTextBox
        Me.lbl最終ＥＯＤ時間 = New System.Windows.Forms.Label
        Me.txt最終ＥＯＤ時間 = New NnsTextBox.NnsTextBox
        Me.lbl最終ＥＯＤステータス = New System.Windows.Forms.Label
        Me.txt最終ＥＯＤステータス = New NnsTextBox.NnsTextBox
        Me.lbl最終ＥＯＤＣＮＴ = New System.Windows.Forms.Label
        Me.txt最終ＥＯＤＣＮＴ = New NnsTextBox.NnsTextBox
        Me.lbl配信区分コメント = New System.Windows.Forms.Label
        Me.lbl配信区分 = New System.Windows.Forms.Label
        Me.txt配信区分 = New NnsTextBox.NnsTextBox
        Me.lbl送信ディレクトリー = New System.Windows.Forms.Label
        Me.txt送信ディレクトリー = New NnsTextBox.NnsTextBox
        Me.lbl最終送信日 = New System.Windows.Forms.Label
        Me.txt最終送信日 = New NnsTextBox.NnsTextBox
        Me.lbl最終送信時間 = New System.Windows.Forms.Label
        Me.txt最終送信時間 = New NnsTextBox.NnsTextBox
        Me.lbl最終送信ステータス = New System.Windows.Forms.Label
        Me.txt最終送信ステータス = New NnsTextBox.NnsTextBox
        Me.lbl最終送信ＣＮＴ = New System.Windows.Forms.Label
        Me.txt最終送信ＣＮＴ = New NnsTextBox.NnsTextBox
        Me.lblレジ番号コメント = New System.Windows.Forms.Label
        Me.txt店舗ｺｰﾄﾞ = New NnsTextBox.NnsTextBox
        Me.lbl店舗ｺｰﾄﾞ = New System.Windows.Forms.Label
        Me.lbl最終送信ステータスコメント = New System.Windows.Forms.Label
        Me.lbl店舗名称 = New System.Windows.Forms.Label
        Me.lbl最終ＥＯＤステータスコメント = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'lblレジ番号
        '
        Me.lblレジ番号.BackColor = System.Drawing.Color.Transparent
        Me.lblレジ番号.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblレジ番号.Location = New System.Drawing.Point(21, 122)
        Me.lblレジ番号.Name = "lblレジ番号"
        Me.lblレジ番号.Size = New System.Drawing.Size(197, 22)
        Me.lblレジ番号.TabIndex = 0
        Me.lblレジ番号.Text = "レジ番号:"
        Me.lblレジ番号.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblレジ名_漢字
        '
        Me.lblレジ名_漢字.BackColor = System.Drawing.Color.Transparent
        Me.lblレジ名_漢字.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblレジ名_漢字.Location = New System.Drawing.Point(21, 150)
        Me.lblレジ名_漢字.Name = "lblレジ名_漢字"
        Me.lblレジ名_漢字.Size = New System.Drawing.Size(197, 22)
        Me.lblレジ名_漢字.TabIndex = 0
        Me.lblレジ名_漢字.Text = "レジ名（漢字）:"
        Me.lblレジ名_漢字.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl送受信休止
        '
        Me.lbl送受信休止.BackColor = System.Drawing.Color.Transparent
        Me.lbl送受信休止.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl送受信休止.Location = New System.Drawing.Point(21, 178)
        Me.lbl送受信休止.Name = "lbl送受信休止"
        Me.lbl送受信休止.Size = New System.Drawing.Size(197, 22)
        Me.lbl送受信休止.TabIndex = 0
        Me.lbl送受信休止.Text = "送受信休止:"
        Me.lbl送受信休止.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblコンピューター名
        '
        Me.lblコンピューター名.BackColor = System.Drawing.Color.Transparent
        Me.lblコンピューター名.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblコンピューター名.Location = New System.Drawing.Point(21, 206)
        Me.lblコンピューター名.Name = "lblコンピューター名"
        Me.lblコンピューター名.Size = New System.Drawing.Size(197, 22)
        Me.lblコンピューター名.TabIndex = 0
        Me.lblコンピューター名.Text = "コンピューター名:"
        Me.lblコンピューター名.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CntFP
        '
        Me.CntFP.Location = New System.Drawing.Point(0, 616)
        Me.CntFP.Name = "CntFP"
        Me.CntFP.Size = New System.Drawing.Size(1012, 100)
        Me.CntFP.TabIndex = 0
        Me.CntFP.TabStop = False
        '
        'lblMemo1
        '
        Me.lblMemo1.BackColor = System.Drawing.Color.Transparent
        Me.lblMemo1.Font = New System.Drawing.Font("MS UI Gothic", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMemo1.ForeColor = System.Drawing.Color.Blue
        Me.lblMemo1.Location = New System.Drawing.Point(8, 592)
        Me.lblMemo1.Name = "lblMemo1"
        Me.lblMemo1.Size = New System.Drawing.Size(996, 24)
        Me.lblMemo1.TabIndex = 0
        Me.lblMemo1.Text = "店舗コードを入力してください　１－９９９"
        Me.lblMemo1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl送受信休止コメント
        '
        Me.lbl送受信休止コメント.BackColor = System.Drawing.Color.Transparent
        Me.lbl送受信休止コメント.ForeColor = System.Drawing.Color.Gray
        Me.lbl送受信休止コメント.Location = New System.Drawing.Point(286, 179)
        Me.lbl送受信休止コメント.Name = "lbl送受信休止コメント"
        Me.lbl送受信休止コメント.Size = New System.Drawing.Size(200, 22)
        Me.lbl送受信休止コメント.TabIndex = 0
        Me.lbl送受信休止コメント.Text = "0-稼動　1-休止 "
        Me.lbl送受信休止コメント.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CntHP
        '
        Me.CntHP.Location = New System.Drawing.Point(0, -4)
        Me.CntHP.Name = "CntHP"
        Me.CntHP.Size = New System.Drawing.Size(1012, 96)
        Me.CntHP.TabIndex = 0
        Me.CntHP.TabStop = False
        '
        'lbl処理区分
        '
        Me.lbl処理区分.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lbl処理区分.Font = New System.Drawing.Font("ＭＳ ゴシック", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl処理区分.Location = New System.Drawing.Point(4, 60)
        Me.lbl処理区分.Name = "lbl処理区分"
        Me.lbl処理区分.Size = New System.Drawing.Size(256, 32)
        Me.lbl処理区分.TabIndex = 0
        '
        'txtコンピューター名
        '
        Me.txtコンピューター名.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtコンピューター名.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtコンピューター名.Location = New System.Drawing.Point(238, 207)
        Me.txtコンピューター名.MaxLength = 20
        Me.txtコンピューター名.Name = "txtコンピューター名"
        Me.txtコンピューター名.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.STANDARD
        Me.txtコンピューター名.NnsDecimal = 0
        Me.txtコンピューター名.NnsDefault = ""
        Me.txtコンピューター名.NnsErrValue = False
        Me.txtコンピューター名.NnsExitCheck = True
        Me.txtコンピューター名.NnsFormat = ""
        Me.txtコンピューター名.NnsMaxByte = 20
        Me.txtコンピューター名.NnsMaxValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtコンピューター名.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtコンピューター名.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.NANIMO
        Me.txtコンピューター名.NnsMsg = ""
        Me.txtコンピューター名.NnsNextFocus = True
        Me.txtコンピューター名.NnsOnlyChar = ""
        Me.txtコンピューター名.NnsSelAll = True
        Me.txtコンピューター名.Nnsﾏｲﾅｽ = False
        Me.txtコンピューター名.Size = New System.Drawing.Size(169, 22)
        Me.txtコンピューター名.TabIndex = 7
        Me.txtコンピューター名.Tag = "6"
        '
        'txt送受信休止
        '
        Me.txt送受信休止.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt送受信休止.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txt送受信休止.Location = New System.Drawing.Point(238, 179)
        Me.txt送受信休止.MaxLength = 1
        Me.txt送受信休止.Name = "txt送受信休止"
        Me.txt送受信休止.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.STANDARD
        Me.txt送受信休止.NnsDecimal = 0
        Me.txt送受信休止.NnsDefault = ""
        Me.txt送受信休止.NnsErrValue = False
        Me.txt送受信休止.NnsExitCheck = True
        Me.txt送受信休止.NnsFormat = ""
        Me.txt送受信休止.NnsMaxByte = 1
        Me.txt送受信休止.NnsMaxValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txt送受信休止.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txt送受信休止.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.NUMERIC
        Me.txt送受信休止.NnsMsg = "入力は 0,1　です。"
        Me.txt送受信休止.NnsNextFocus = True
        Me.txt送受信休止.NnsOnlyChar = ""
        Me.txt送受信休止.NnsSelAll = True
        Me.txt送受信休止.Nnsﾏｲﾅｽ = False
        Me.txt送受信休止.Size = New System.Drawing.Size(28, 22)
        Me.txt送受信休止.TabIndex = 6
        Me.txt送受信休止.Tag = "5"
        Me.txt送受信休止.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtレジ名_漢字
        '
        Me.txtレジ名_漢字.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtレジ名_漢字.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtレジ名_漢字.Location = New System.Drawing.Point(238, 151)
        Me.txtレジ名_漢字.MaxLength = 20
        Me.txtレジ名_漢字.Name = "txtレジ名_漢字"
        Me.txtレジ名_漢字.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.STANDARD
        Me.txtレジ名_漢字.NnsDecimal = 0
        Me.txtレジ名_漢字.NnsDefault = ""
        Me.txtレジ名_漢字.NnsErrValue = False
        Me.txtレジ名_漢字.NnsExitCheck = True
        Me.txtレジ名_漢字.NnsFormat = ""
        Me.txtレジ名_漢字.NnsMaxByte = 20
        Me.txtレジ名_漢字.NnsMaxValue = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.txtレジ名_漢字.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtレジ名_漢字.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.NANIMO
        Me.txtレジ名_漢字.NnsMsg = ""
        Me.txtレジ名_漢字.NnsNextFocus = True
        Me.txtレジ名_漢字.NnsOnlyChar = ""
        Me.txtレジ名_漢字.NnsSelAll = True
        Me.txtレジ名_漢字.Nnsﾏｲﾅｽ = False
        Me.txtレジ名_漢字.Size = New System.Drawing.Size(169, 22)
        Me.txtレジ名_漢字.TabIndex = 3
        Me.txtレジ名_漢字.Tag = "4"
        '
        'txtレジ番号
        '
        Me.txtレジ番号.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.txtレジ番号.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtレジ番号.HideSelection = False
        Me.txtレジ番号.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtレジ番号.Location = New System.Drawing.Point(238, 123)
        Me.txtレジ番号.MaxLength = 4
        Me.txtレジ番号.Name = "txtレジ番号"
        Me.txtレジ番号.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.STANDARD
        Me.txtレジ番号.NnsDecimal = 0
        Me.txtレジ番号.NnsDefault = ""
        Me.txtレジ番号.NnsErrValue = False
        Me.txtレジ番号.NnsExitCheck = True
        Me.txtレジ番号.NnsFormat = ""
        Me.txtレジ番号.NnsMaxByte = 4
        Me.txtレジ番号.NnsMaxValue = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.txtレジ番号.NnsMinValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtレジ番号.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.NUMERIC
        Me.txtレジ番号.NnsMsg = "入力は 1-9999 です。"
        Me.txtレジ番号.NnsNextFocus = True
        Me.txtレジ番号.NnsOnlyChar = ""
        Me.txtレジ番号.NnsSelAll = True
        Me.txtレジ番号.Nnsﾏｲﾅｽ = False
        Me.txtレジ番号.Size = New System.Drawing.Size(44, 22)
        Me.txtレジ番号.TabIndex = 2
        Me.txtレジ番号.Tag = "3"
        Me.txtレジ番号.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lbl端末タイプ
        '
        Me.lbl端末タイプ.BackColor = System.Drawing.Color.Transparent
        Me.lbl端末タイプ.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl端末タイプ.Location = New System.Drawing.Point(21, 234)
        Me.lbl端末タイプ.Name = "lbl端末タイプ"
        Me.lbl端末タイプ.Size = New System.Drawing.Size(197, 22)
        Me.lbl端末タイプ.TabIndex = 8
        Me.lbl端末タイプ.Text = "端末タイプ:"
        Me.lbl端末タイプ.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt端末タイプ
        '
        Me.txt端末タイプ.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt端末タイプ.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txt端末タイプ.Location = New System.Drawing.Point(238, 235)
        Me.txt端末タイプ.MaxLength = 4
        Me.txt端末タイプ.Name = "txt端末タイプ"
        Me.txt端末タイプ.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.STANDARD
        Me.txt端末タイプ.NnsDecimal = 0
        Me.txt端末タイプ.NnsDefault = ""
        Me.txt端末タイプ.NnsErrValue = False
        Me.txt端末タイプ.NnsExitCheck = True
        Me.txt端末タイプ.NnsFormat = ""
        Me.txt端末タイプ.NnsMaxByte = 4
        Me.txt端末タイプ.NnsMaxValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txt端末タイプ.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txt端末タイプ.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.NANIMO
        Me.txt端末タイプ.NnsMsg = ""
        Me.txt端末タイプ.NnsNextFocus = True
        Me.txt端末タイプ.NnsOnlyChar = ""
        Me.txt端末タイプ.NnsSelAll = True
        Me.txt端末タイプ.Nnsﾏｲﾅｽ = False
        Me.txt端末タイプ.Size = New System.Drawing.Size(44, 22)
        Me.txt端末タイプ.TabIndex = 8
        Me.txt端末タイプ.Tag = "7"
        '
        'lbl受信ディレクトリー
        '
        Me.lbl受信ディレクトリー.BackColor = System.Drawing.Color.Transparent
        Me.lbl受信ディレクトリー.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl受信ディレクトリー.Location = New System.Drawing.Point(21, 262)
        Me.lbl受信ディレクトリー.Name = "lbl受信ディレクトリー"
        Me.lbl受信ディレクトリー.Size = New System.Drawing.Size(197, 22)
        Me.lbl受信ディレクトリー.TabIndex = F検索
        Me.lbl受信ディレクトリー.Text = "受信ディレクトリー:"
        Me.lbl受信ディレクトリー.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt受信ディレクトリー
        '
        Me.txt受信ディレクトリー.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt受信ディレクトリー.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txt受信ディレクトリー.Location = New System.Drawing.Point(238, 263)
        Me.txt受信ディレクトリー.MaxLength = 50
        Me.txt受信ディレクトリー.Name = "txt受信ディレクトリー"
        Me.txt受信ディレクトリー.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.STANDARD
        Me.txt受信ディレクトリー.NnsDecimal = 0
        Me.txt受信ディレクトリー.NnsDefault = ""
        Me.txt受信ディレクトリー.NnsErrValue = False
        Me.txt受信ディレクトリー.NnsExitCheck = True
        Me.txt受信ディレクトリー.NnsFormat = ""
        Me.txt受信ディレクトリー.NnsMaxByte = 50
        Me.txt受信ディレクトリー.NnsMaxValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txt受信ディレクトリー.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txt受信ディレクトリー.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.NANIMO
        Me.txt受信ディレクトリー.NnsMsg = ""
        Me.txt受信ディレクトリー.NnsNextFocus = True
        Me.txt受信ディレクトリー.NnsOnlyChar = ""
        Me.txt受信ディレクトリー.NnsSelAll = True
        Me.txt受信ディレクトリー.Nnsﾏｲﾅｽ = False
        Me.txt受信ディレクトリー.Size = New System.Drawing.Size(409, 22)
        Me.txt受信ディレクトリー.TabIndex = 9
        Me.txt受信ディレクトリー.Tag = "8"
        Me.txt受信ディレクトリー.Text = "" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'lbl最終受信日
        '
        Me.lbl最終受信日.BackColor = System.Drawing.Color.Transparent
        Me.lbl最終受信日.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl最終受信日.Location = New System.Drawing.Point(21, 290)
        Me.lbl最終受信日.Name = "lbl最終受信日"
        Me.lbl最終受信日.Size = New System.Drawing.Size(197, 22)
        Me.lbl最終受信日.TabIndex = 14
        Me.lbl最終受信日.Text = "最終受信日:"
        Me.lbl最終受信日.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt最終受信日
        '
        Me.txt最終受信日.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt最終受信日.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txt最終受信日.Location = New System.Drawing.Point(238, 291)
        Me.txt最終受信日.MaxLength = 8
        Me.txt最終受信日.Name = "txt最終受信日"
        Me.txt最終受信日.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.STANDARD
        Me.txt最終受信日.NnsDecimal = 2
        Me.txt最終受信日.NnsDefault = ""
        Me.txt最終受信日.NnsErrValue = False
        Me.txt最終受信日.NnsExitCheck = True
        Me.txt最終受信日.NnsFormat = "0000/00/00"
        Me.txt最終受信日.NnsMaxByte = 8
        Me.txt最終受信日.NnsMaxValue = New Decimal(New Integer() {99999999, 0, 0, 0})
        Me.txt最終受信日.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txt最終受信日.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.DATEFORMAT
        Me.txt最終受信日.NnsMsg = "入力は　日付 です。"
        Me.txt最終受信日.NnsNextFocus = True
        Me.txt最終受信日.NnsOnlyChar = ""
        Me.txt最終受信日.NnsSelAll = True
        Me.txt最終受信日.Nnsﾏｲﾅｽ = False
        Me.txt最終受信日.Size = New System.Drawing.Size(101, 22)
        Me.txt最終受信日.TabIndex = 10
        Me.txt最終受信日.Tag = "9"
        Me.txt最終受信日.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lbl最終受信時間
        '
        Me.lbl最終受信時間.BackColor = System.Drawing.Color.Transparent
        Me.lbl最終受信時間.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl最終受信時間.Location = New System.Drawing.Point(21, 318)
        Me.lbl最終受信時間.Name = "lbl最終受信時間"
        Me.lbl最終受信時間.Size = New System.Drawing.Size(197, 22)
        Me.lbl最終受信時間.TabIndex = 15
        Me.lbl最終受信時間.Text = "最終受信時間:"
        Me.lbl最終受信時間.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt最終受信時間
        '
        Me.txt最終受信時間.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt最終受信時間.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txt最終受信時間.Location = New System.Drawing.Point(238, 319)
        Me.txt最終受信時間.MaxLength = 4
        Me.txt最終受信時間.Name = "txt最終受信時間"
        Me.txt最終受信時間.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.STANDARD
        Me.txt最終受信時間.NnsDecimal = 2
        Me.txt最終受信時間.NnsDefault = ""
        Me.txt最終受信時間.NnsErrValue = False
        Me.txt最終受信時間.NnsExitCheck = True
        Me.txt最終受信時間.NnsFormat = "00:00"
        Me.txt最終受信時間.NnsMaxByte = 4
        Me.txt最終受信時間.NnsMaxValue = New Decimal(New Integer() {2359, 0, 0, 0})
        Me.txt最終受信時間.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txt最終受信時間.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.TIME_HM
        Me.txt最終受信時間.NnsMsg = "入力は 時分　です。"
        Me.txt最終受信時間.NnsNextFocus = True
        Me.txt最終受信時間.NnsOnlyChar = ""
        Me.txt最終受信時間.NnsSelAll = True
        Me.txt最終受信時間.Nnsﾏｲﾅｽ = False
        Me.txt最終受信時間.Size = New System.Drawing.Size(53, 22)
        Me.txt最終受信時間.TabIndex = F検索
        Me.txt最終受信時間.Tag = "10"
        Me.txt最終受信時間.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lbl最終受信ステータスコメント
        '
        Me.lbl最終受信ステータスコメント.BackColor = System.Drawing.Color.Transparent
        Me.lbl最終受信ステータスコメント.ForeColor = System.Drawing.Color.Gray
        Me.lbl最終受信ステータスコメント.Location = New System.Drawing.Point(286, 348)
        Me.lbl最終受信ステータスコメント.Name = "lbl最終受信ステータスコメント"
        Me.lbl最終受信ステータスコメント.Size = New System.Drawing.Size(200, 22)
        Me.lbl最終受信ステータスコメント.TabIndex = 19
        Me.lbl最終受信ステータスコメント.Text = "0-未集信　1-集信済　9-異常終了"
        Me.lbl最終受信ステータスコメント.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl最終受信ステータス
        '
        Me.lbl最終受信ステータス.BackColor = System.Drawing.Color.Transparent
        Me.lbl最終受信ステータス.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl最終受信ステータス.Location = New System.Drawing.Point(21, 346)
        Me.lbl最終受信ステータス.Name = "lbl最終受信ステータス"
        Me.lbl最終受信ステータス.Size = New System.Drawing.Size(197, 22)
        Me.lbl最終受信ステータス.TabIndex = 18
        Me.lbl最終受信ステータス.Text = "最終受信ステータス:"
        Me.lbl最終受信ステータス.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt最終受信ステータス
        '
        Me.txt最終受信ステータス.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt最終受信ステータス.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txt最終受信ステータス.Location = New System.Drawing.Point(238, 347)
        Me.txt最終受信ステータス.MaxLength = 1
        Me.txt最終受信ステータス.Name = "txt最終受信ステータス"
        Me.txt最終受信ステータス.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.STANDARD
        Me.txt最終受信ステータス.NnsDecimal = 0
        Me.txt最終受信ステータス.NnsDefault = ""
        Me.txt最終受信ステータス.NnsErrValue = False
        Me.txt最終受信ステータス.NnsExitCheck = True
        Me.txt最終受信ステータス.NnsFormat = ""
        Me.txt最終受信ステータス.NnsMaxByte = 1
        Me.txt最終受信ステータス.NnsMaxValue = New Decimal(New Integer() {9, 0, 0, 0})
        Me.txt最終受信ステータス.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txt最終受信ステータス.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.NUMERIC
        Me.txt最終受信ステータス.NnsMsg = "入力は 0,1,9　です。"
        Me.txt最終受信ステータス.NnsNextFocus = True
        Me.txt最終受信ステータス.NnsOnlyChar = "0,1,9"
        Me.txt最終受信ステータス.NnsSelAll = True
        Me.txt最終受信ステータス.Nnsﾏｲﾅｽ = False
        Me.txt最終受信ステータス.Size = New System.Drawing.Size(28, 22)
        Me.txt最終受信ステータス.TabIndex = F実行
        Me.txt最終受信ステータス.Tag = "11"
        Me.txt最終受信ステータス.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lbl最終受信ＣＮＴ
        '
        Me.lbl最終受信ＣＮＴ.BackColor = System.Drawing.Color.Transparent
        Me.lbl最終受信ＣＮＴ.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl最終受信ＣＮＴ.Location = New System.Drawing.Point(21, 374)
        Me.lbl最終受信ＣＮＴ.Name = "lbl最終受信ＣＮＴ"
        Me.lbl最終受信ＣＮＴ.Size = New System.Drawing.Size(197, 22)
        Me.lbl最終受信ＣＮＴ.TabIndex = 21
        Me.lbl最終受信ＣＮＴ.Text = "最終受信ＣＮＴ:"
        Me.lbl最終受信ＣＮＴ.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt最終受信ＣＮＴ
        '
        Me.txt最終受信ＣＮＴ.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt最終受信ＣＮＴ.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txt最終受信ＣＮＴ.Location = New System.Drawing.Point(238, 375)
        Me.txt最終受信ＣＮＴ.MaxLength = 4
        Me.txt最終受信ＣＮＴ.Name = "txt最終受信ＣＮＴ"
        Me.txt最終受信ＣＮＴ.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.STANDARD
        Me.txt最終受信ＣＮＴ.NnsDecimal = 0
        Me.txt最終受信ＣＮＴ.NnsDefault = ""
        Me.txt最終受信ＣＮＴ.NnsErrValue = False
        Me.txt最終受信ＣＮＴ.NnsExitCheck = True
        Me.txt最終受信ＣＮＴ.NnsFormat = "###0"
        Me.txt最終受信ＣＮＴ.NnsMaxByte = 4
        Me.txt最終受信ＣＮＴ.NnsMaxValue = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.txt最終受信ＣＮＴ.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txt最終受信ＣＮＴ.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.NUMERIC
        Me.txt最終受信ＣＮＴ.NnsMsg = "入力は　0-9999 までです。"
        Me.txt最終受信ＣＮＴ.NnsNextFocus = True
        Me.txt最終受信ＣＮＴ.NnsOnlyChar = ""
        Me.txt最終受信ＣＮＴ.NnsSelAll = True
        Me.txt最終受信ＣＮＴ.Nnsﾏｲﾅｽ = False
        Me.txt最終受信ＣＮＴ.Size = New System.Drawing.Size(44, 22)
        Me.txt最終受信ＣＮＴ.TabIndex = F担当
        Me.txt最終受信ＣＮＴ.Tag = "12"
        Me.txt最終受信ＣＮＴ.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lbl最終ＥＯＤ日
        '
        Me.lbl最終ＥＯＤ日.BackColor = System.Drawing.Color.Transparent
        Me.lbl最終ＥＯＤ日.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl最終ＥＯＤ日.Location = New System.Drawing.Point(21, 402)
        Me.lbl最終ＥＯＤ日.Name = "lbl最終ＥＯＤ日"
        Me.lbl最終ＥＯＤ日.Size = New System.Drawing.Size(197, 22)
        Me.lbl最終ＥＯＤ日.TabIndex = 23
        Me.lbl最終ＥＯＤ日.Text = "最終ＥＯＤ日:"
        Me.lbl最終ＥＯＤ日.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt最終ＥＯＤ日
        '
        Me.txt最終ＥＯＤ日.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt最終ＥＯＤ日.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txt最終ＥＯＤ日.Location = New System.Drawing.Point(238, 403)
        Me.txt最終ＥＯＤ日.MaxLength = 8
        Me.txt最終ＥＯＤ日.Name = "txt最終ＥＯＤ日"
        Me.txt最終ＥＯＤ日.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.STANDARD
        Me.txt最終ＥＯＤ日.NnsDecimal = 0
        Me.txt最終ＥＯＤ日.NnsDefault = ""
        Me.txt最終ＥＯＤ日.NnsErrValue = False
        Me.txt最終ＥＯＤ日.NnsExitCheck = True
        Me.txt最終ＥＯＤ日.NnsFormat = "0000/00/00"
        Me.txt最終ＥＯＤ日.NnsMaxByte = 8
        Me.txt最終ＥＯＤ日.NnsMaxValue = New Decimal(New Integer() {99999999, 0, 0, 0})
        Me.txt最終ＥＯＤ日.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txt最終ＥＯＤ日.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.DATEFORMAT
        Me.txt最終ＥＯＤ日.NnsMsg = "入力は 日付　です。"
        Me.txt最終ＥＯＤ日.NnsNextFocus = True
        Me.txt最終ＥＯＤ日.NnsOnlyChar = ""
        Me.txt最終ＥＯＤ日.NnsSelAll = True
        Me.txt最終ＥＯＤ日.Nnsﾏｲﾅｽ = False
        Me.txt最終ＥＯＤ日.Size = New System.Drawing.Size(101, 22)
        Me.txt最終ＥＯＤ日.TabIndex = 14
        Me.txt最終ＥＯＤ日.Tag = "13"
        Me.txt最終ＥＯＤ日.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lbl最終ＥＯＤ時間
        '
        Me.lbl最終ＥＯＤ時間.BackColor = System.Drawing.Color.Transparent
        Me.lbl最終ＥＯＤ時間.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl最終ＥＯＤ時間.Location = New System.Drawing.Point(21, 430)
        Me.lbl最終ＥＯＤ時間.Name = "lbl最終ＥＯＤ時間"
        Me.lbl最終ＥＯＤ時間.Size = New System.Drawing.Size(197, 22)
        Me.lbl最終ＥＯＤ時間.TabIndex = 26
        Me.lbl最終ＥＯＤ時間.Text = "最終ＥＯＤ時間:"
        Me.lbl最終ＥＯＤ時間.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt最終ＥＯＤ時間
        '
        Me.txt最終ＥＯＤ時間.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt最終ＥＯＤ時間.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txt最終ＥＯＤ時間.Location = New System.Drawing.Point(238, 431)
        Me.txt最終ＥＯＤ時間.MaxLength = 4
        Me.txt最終ＥＯＤ時間.Name = "txt最終ＥＯＤ時間"
        Me.txt最終ＥＯＤ時間.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.STANDARD
        Me.txt最終ＥＯＤ時間.NnsDecimal = 0
        Me.txt最終ＥＯＤ時間.NnsDefault = ""
        Me.txt最終ＥＯＤ時間.NnsErrValue = False
        Me.txt最終ＥＯＤ時間.NnsExitCheck = True
        Me.txt最終ＥＯＤ時間.NnsFormat = "00:00"
        Me.txt最終ＥＯＤ時間.NnsMaxByte = 4
        Me.txt最終ＥＯＤ時間.NnsMaxValue = New Decimal(New Integer() {2359, 0, 0, 0})
        Me.txt最終ＥＯＤ時間.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txt最終ＥＯＤ時間.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.TIME_HM
        Me.txt最終ＥＯＤ時間.NnsMsg = "入力は 時分　です。"
        Me.txt最終ＥＯＤ時間.NnsNextFocus = True
        Me.txt最終ＥＯＤ時間.NnsOnlyChar = ""
        Me.txt最終ＥＯＤ時間.NnsSelAll = True
        Me.txt最終ＥＯＤ時間.Nnsﾏｲﾅｽ = False
        Me.txt最終ＥＯＤ時間.Size = New System.Drawing.Size(53, 22)
        Me.txt最終ＥＯＤ時間.TabIndex = 15
        Me.txt最終ＥＯＤ時間.Tag = "14"
        Me.txt最終ＥＯＤ時間.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lbl最終ＥＯＤステータス
        '
        Me.lbl最終ＥＯＤステータス.BackColor = System.Drawing.Color.Transparent
        Me.lbl最終ＥＯＤステータス.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl最終ＥＯＤステータス.Location = New System.Drawing.Point(21, 458)
        Me.lbl最終ＥＯＤステータス.Name = "lbl最終ＥＯＤステータス"
        Me.lbl最終ＥＯＤステータス.Size = New System.Drawing.Size(197, 22)
        Me.lbl最終ＥＯＤステータス.TabIndex = 29
        Me.lbl最終ＥＯＤステータス.Text = "最終ＥＯＤステータス:"
        Me.lbl最終ＥＯＤステータス.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt最終ＥＯＤステータス
        '
        Me.txt最終ＥＯＤステータス.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt最終ＥＯＤステータス.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txt最終ＥＯＤステータス.Location = New System.Drawing.Point(238, 459)
        Me.txt最終ＥＯＤステータス.MaxLength = 1
        Me.txt最終ＥＯＤステータス.Name = "txt最終ＥＯＤステータス"
        Me.txt最終ＥＯＤステータス.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.STANDARD
        Me.txt最終ＥＯＤステータス.NnsDecimal = 0
        Me.txt最終ＥＯＤステータス.NnsDefault = ""
        Me.txt最終ＥＯＤステータス.NnsErrValue = False
        Me.txt最終ＥＯＤステータス.NnsExitCheck = True
        Me.txt最終ＥＯＤステータス.NnsFormat = ""
        Me.txt最終ＥＯＤステータス.NnsMaxByte = 1
        Me.txt最終ＥＯＤステータス.NnsMaxValue = New Decimal(New Integer() {9, 0, 0, 0})
        Me.txt最終ＥＯＤステータス.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txt最終ＥＯＤステータス.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.NUMERIC
        Me.txt最終ＥＯＤステータス.NnsMsg = "入力は　0,1,9 です。"
        Me.txt最終ＥＯＤステータス.NnsNextFocus = True
        Me.txt最終ＥＯＤステータス.NnsOnlyChar = "0,1,9"
        Me.txt最終ＥＯＤステータス.NnsSelAll = True
        Me.txt最終ＥＯＤステータス.Nnsﾏｲﾅｽ = False
        Me.txt最終ＥＯＤステータス.Size = New System.Drawing.Size(28, 22)
        Me.txt最終ＥＯＤステータス.TabIndex = 16
        Me.txt最終ＥＯＤステータス.Tag = "15"
        Me.txt最終ＥＯＤステータス.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lbl最終ＥＯＤＣＮＴ
        '
        Me.lbl最終ＥＯＤＣＮＴ.BackColor = System.Drawing.Color.Transparent
        Me.lbl最終ＥＯＤＣＮＴ.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl最終ＥＯＤＣＮＴ.Location = New System.Drawing.Point(21, 486)
        Me.lbl最終ＥＯＤＣＮＴ.Name = "lbl最終ＥＯＤＣＮＴ"
        Me.lbl最終ＥＯＤＣＮＴ.Size = New System.Drawing.Size(197, 22)
        Me.lbl最終ＥＯＤＣＮＴ.TabIndex = 33
        Me.lbl最終ＥＯＤＣＮＴ.Text = "最終ＥＯＤＣＮＴ:"
        Me.lbl最終ＥＯＤＣＮＴ.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt最終ＥＯＤＣＮＴ
        '
        Me.txt最終ＥＯＤＣＮＴ.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt最終ＥＯＤＣＮＴ.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txt最終ＥＯＤＣＮＴ.Location = New System.Drawing.Point(238, 487)
        Me.txt最終ＥＯＤＣＮＴ.MaxLength = 4
        Me.txt最終ＥＯＤＣＮＴ.Name = "txt最終ＥＯＤＣＮＴ"
        Me.txt最終ＥＯＤＣＮＴ.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.STANDARD
        Me.txt最終ＥＯＤＣＮＴ.NnsDecimal = 0
        Me.txt最終ＥＯＤＣＮＴ.NnsDefault = ""
        Me.txt最終ＥＯＤＣＮＴ.NnsErrValue = False
        Me.txt最終ＥＯＤＣＮＴ.NnsExitCheck = True
        Me.txt最終ＥＯＤＣＮＴ.NnsFormat = "###0"
        Me.txt最終ＥＯＤＣＮＴ.NnsMaxByte = 4
        Me.txt最終ＥＯＤＣＮＴ.NnsMaxValue = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.txt最終ＥＯＤＣＮＴ.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txt最終ＥＯＤＣＮＴ.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.NUMERIC
        Me.txt最終ＥＯＤＣＮＴ.NnsMsg = "入力は 0-9999　です。"
        Me.txt最終ＥＯＤＣＮＴ.NnsNextFocus = True
        Me.txt最終ＥＯＤＣＮＴ.NnsOnlyChar = ""
        Me.txt最終ＥＯＤＣＮＴ.NnsSelAll = True
        Me.txt最終ＥＯＤＣＮＴ.Nnsﾏｲﾅｽ = False
        Me.txt最終ＥＯＤＣＮＴ.Size = New System.Drawing.Size(44, 22)
        Me.txt最終ＥＯＤＣＮＴ.TabIndex = F設定
        Me.txt最終ＥＯＤＣＮＴ.Tag = "16"
        Me.txt最終ＥＯＤＣＮＴ.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lbl配信区分コメント
        '
        Me.lbl配信区分コメント.BackColor = System.Drawing.Color.Transparent
        Me.lbl配信区分コメント.ForeColor = System.Drawing.Color.Gray
        Me.lbl配信区分コメント.Location = New System.Drawing.Point(286, 518)
        Me.lbl配信区分コメント.Name = "lbl配信区分コメント"
        Me.lbl配信区分コメント.Size = New System.Drawing.Size(200, 22)
        Me.lbl配信区分コメント.TabIndex = 37
        Me.lbl配信区分コメント.Text = "0-配信する　1-配信しない"
        Me.lbl配信区分コメント.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl配信区分
        '
        Me.lbl配信区分.BackColor = System.Drawing.Color.Transparent
        Me.lbl配信区分.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl配信区分.Location = New System.Drawing.Point(21, 517)
        Me.lbl配信区分.Name = "lbl配信区分"
        Me.lbl配信区分.Size = New System.Drawing.Size(197, 22)
        Me.lbl配信区分.TabIndex = 36
        Me.lbl配信区分.Text = "配信区分:"
        Me.lbl配信区分.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt配信区分
        '
        Me.txt配信区分.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt配信区分.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txt配信区分.Location = New System.Drawing.Point(238, 518)
        Me.txt配信区分.MaxLength = 1
        Me.txt配信区分.Name = "txt配信区分"
        Me.txt配信区分.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.STANDARD
        Me.txt配信区分.NnsDecimal = 0
        Me.txt配信区分.NnsDefault = ""
        Me.txt配信区分.NnsErrValue = False
        Me.txt配信区分.NnsExitCheck = True
        Me.txt配信区分.NnsFormat = ""
        Me.txt配信区分.NnsMaxByte = 1
        Me.txt配信区分.NnsMaxValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txt配信区分.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txt配信区分.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.NUMERIC
        Me.txt配信区分.NnsMsg = "入力は 0,1　です。"
        Me.txt配信区分.NnsNextFocus = True
        Me.txt配信区分.NnsOnlyChar = ""
        Me.txt配信区分.NnsSelAll = True
        Me.txt配信区分.Nnsﾏｲﾅｽ = False
        Me.txt配信区分.Size = New System.Drawing.Size(28, 22)
        Me.txt配信区分.TabIndex = 18
        Me.txt配信区分.Tag = "17"
        Me.txt配信区分.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lbl送信ディレクトリー
        '
        Me.lbl送信ディレクトリー.BackColor = System.Drawing.Color.Transparent
        Me.lbl送信ディレクトリー.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl送信ディレクトリー.Location = New System.Drawing.Point(21, 545)
        Me.lbl送信ディレクトリー.Name = "lbl送信ディレクトリー"
        Me.lbl送信ディレクトリー.Size = New System.Drawing.Size(197, 22)
        Me.lbl送信ディレクトリー.TabIndex = 39
        Me.lbl送信ディレクトリー.Text = "送信ディレクトリー:"
        Me.lbl送信ディレクトリー.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt送信ディレクトリー
        '
        Me.txt送信ディレクトリー.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt送信ディレクトリー.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txt送信ディレクトリー.Location = New System.Drawing.Point(238, 546)
        Me.txt送信ディレクトリー.MaxLength = 50
        Me.txt送信ディレクトリー.Name = "txt送信ディレクトリー"
        Me.txt送信ディレクトリー.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.STANDARD
        Me.txt送信ディレクトリー.NnsDecimal = 0
        Me.txt送信ディレクトリー.NnsDefault = ""
        Me.txt送信ディレクトリー.NnsErrValue = False
        Me.txt送信ディレクトリー.NnsExitCheck = True
        Me.txt送信ディレクトリー.NnsFormat = ""
        Me.txt送信ディレクトリー.NnsMaxByte = 50
        Me.txt送信ディレクトリー.NnsMaxValue = New Decimal(New Integer() {99, 0, 0, 0})
        Me.txt送信ディレクトリー.NnsMinValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txt送信ディレクトリー.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.NANIMO
        Me.txt送信ディレクトリー.NnsMsg = ""
        Me.txt送信ディレクトリー.NnsNextFocus = True
        Me.txt送信ディレクトリー.NnsOnlyChar = ""
        Me.txt送信ディレクトリー.NnsSelAll = True
        Me.txt送信ディレクトリー.Nnsﾏｲﾅｽ = False
        Me.txt送信ディレクトリー.Size = New System.Drawing.Size(409, 22)
        Me.txt送信ディレクトリー.TabIndex = 19
        Me.txt送信ディレクトリー.Tag = "18"
        '
        'lbl最終送信日
        '
        Me.lbl最終送信日.BackColor = System.Drawing.Color.Transparent
        Me.lbl最終送信日.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl最終送信日.Location = New System.Drawing.Point(554, 95)
        Me.lbl最終送信日.Name = "lbl最終送信日"
        Me.lbl最終送信日.Size = New System.Drawing.Size(197, 22)
        Me.lbl最終送信日.TabIndex = 42
        Me.lbl最終送信日.Text = "最終送信日:"
        Me.lbl最終送信日.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt最終送信日
        '
        Me.txt最終送信日.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt最終送信日.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txt最終送信日.Location = New System.Drawing.Point(757, 95)
        Me.txt最終送信日.MaxLength = 8
        Me.txt最終送信日.Name = "txt最終送信日"
        Me.txt最終送信日.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.STANDARD
        Me.txt最終送信日.NnsDecimal = 2
        Me.txt最終送信日.NnsDefault = ""
        Me.txt最終送信日.NnsErrValue = False
        Me.txt最終送信日.NnsExitCheck = True
        Me.txt最終送信日.NnsFormat = "0000/00/00"
        Me.txt最終送信日.NnsMaxByte = 8
        Me.txt最終送信日.NnsMaxValue = New Decimal(New Integer() {99999999, 0, 0, 0})
        Me.txt最終送信日.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txt最終送信日.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.DATEFORMAT
        Me.txt最終送信日.NnsMsg = "入力は　日付 までです。"
        Me.txt最終送信日.NnsNextFocus = True
        Me.txt最終送信日.NnsOnlyChar = ""
        Me.txt最終送信日.NnsSelAll = True
        Me.txt最終送信日.Nnsﾏｲﾅｽ = False
        Me.txt最終送信日.Size = New System.Drawing.Size(103, 22)
        Me.txt最終送信日.TabIndex = 20
        Me.txt最終送信日.Tag = "19"
        Me.txt最終送信日.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lbl最終送信時間
        '
        Me.lbl最終送信時間.BackColor = System.Drawing.Color.Transparent
        Me.lbl最終送信時間.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl最終送信時間.Location = New System.Drawing.Point(554, 123)
        Me.lbl最終送信時間.Name = "lbl最終送信時間"
        Me.lbl最終送信時間.Size = New System.Drawing.Size(197, 22)
        Me.lbl最終送信時間.TabIndex = 44
        Me.lbl最終送信時間.Text = "最終送信時間:"
        Me.lbl最終送信時間.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt最終送信時間
        '
        Me.txt最終送信時間.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt最終送信時間.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txt最終送信時間.Location = New System.Drawing.Point(757, 123)
        Me.txt最終送信時間.MaxLength = 4
        Me.txt最終送信時間.Name = "txt最終送信時間"
        Me.txt最終送信時間.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.STANDARD
        Me.txt最終送信時間.NnsDecimal = 2
        Me.txt最終送信時間.NnsDefault = ""
        Me.txt最終送信時間.NnsErrValue = False
        Me.txt最終送信時間.NnsExitCheck = True
        Me.txt最終送信時間.NnsFormat = "00:00"
        Me.txt最終送信時間.NnsMaxByte = 4
        Me.txt最終送信時間.NnsMaxValue = New Decimal(New Integer() {2359, 0, 0, 0})
        Me.txt最終送信時間.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txt最終送信時間.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.TIME_HM
        Me.txt最終送信時間.NnsMsg = "入力は　時分 です。"
        Me.txt最終送信時間.NnsNextFocus = True
        Me.txt最終送信時間.NnsOnlyChar = ""
        Me.txt最終送信時間.NnsSelAll = True
        Me.txt最終送信時間.Nnsﾏｲﾅｽ = False
        Me.txt最終送信時間.Size = New System.Drawing.Size(53, 22)
        Me.txt最終送信時間.TabIndex = 21
        Me.txt最終送信時間.Tag = "20"
        Me.txt最終送信時間.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lbl最終送信ステータス
        '
        Me.lbl最終送信ステータス.BackColor = System.Drawing.Color.Transparent
        Me.lbl最終送信ステータス.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl最終送信ステータス.Location = New System.Drawing.Point(554, 151)
        Me.lbl最終送信ステータス.Name = "lbl最終送信ステータス"
        Me.lbl最終送信ステータス.Size = New System.Drawing.Size(197, 22)
        Me.lbl最終送信ステータス.TabIndex = 46
        Me.lbl最終送信ステータス.Text = "最終送信ステータス:"
        Me.lbl最終送信ステータス.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt最終送信ステータス
        '
        Me.txt最終送信ステータス.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt最終送信ステータス.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txt最終送信ステータス.Location = New System.Drawing.Point(757, 151)
        Me.txt最終送信ステータス.MaxLength = 1
        Me.txt最終送信ステータス.Name = "txt最終送信ステータス"
        Me.txt最終送信ステータス.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.STANDARD
        Me.txt最終送信ステータス.NnsDecimal = 0
        Me.txt最終送信ステータス.NnsDefault = ""
        Me.txt最終送信ステータス.NnsErrValue = False
        Me.txt最終送信ステータス.NnsExitCheck = True
        Me.txt最終送信ステータス.NnsFormat = ""
        Me.txt最終送信ステータス.NnsMaxByte = 1
        Me.txt最終送信ステータス.NnsMaxValue = New Decimal(New Integer() {9, 0, 0, 0})
        Me.txt最終送信ステータス.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txt最終送信ステータス.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.NUMERIC
        Me.txt最終送信ステータス.NnsMsg = "入力は　0,1,9 です。"
        Me.txt最終送信ステータス.NnsNextFocus = True
        Me.txt最終送信ステータス.NnsOnlyChar = "0,1,9"
        Me.txt最終送信ステータス.NnsSelAll = True
        Me.txt最終送信ステータス.Nnsﾏｲﾅｽ = False
        Me.txt最終送信ステータス.Size = New System.Drawing.Size(28, 22)
        Me.txt最終送信ステータス.TabIndex = 22
        Me.txt最終送信ステータス.Tag = "21"
        Me.txt最終送信ステータス.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lbl最終送信ＣＮＴ
        '
        Me.lbl最終送信ＣＮＴ.BackColor = System.Drawing.Color.Transparent
        Me.lbl最終送信ＣＮＴ.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl最終送信ＣＮＴ.Location = New System.Drawing.Point(554, 179)
        Me.lbl最終送信ＣＮＴ.Name = "lbl最終送信ＣＮＴ"
        Me.lbl最終送信ＣＮＴ.Size = New System.Drawing.Size(197, 22)
        Me.lbl最終送信ＣＮＴ.TabIndex = 48
        Me.lbl最終送信ＣＮＴ.Text = "最終送信ＣＮＴ:"
        Me.lbl最終送信ＣＮＴ.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt最終送信ＣＮＴ
        '
        Me.txt最終送信ＣＮＴ.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt最終送信ＣＮＴ.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txt最終送信ＣＮＴ.Location = New System.Drawing.Point(757, 179)
        Me.txt最終送信ＣＮＴ.MaxLength = 4
        Me.txt最終送信ＣＮＴ.Name = "txt最終送信ＣＮＴ"
        Me.txt最終送信ＣＮＴ.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.STANDARD
        Me.txt最終送信ＣＮＴ.NnsDecimal = 0
        Me.txt最終送信ＣＮＴ.NnsDefault = ""
        Me.txt最終送信ＣＮＴ.NnsErrValue = False
        Me.txt最終送信ＣＮＴ.NnsExitCheck = True
        Me.txt最終送信ＣＮＴ.NnsFormat = "###0"
        Me.txt最終送信ＣＮＴ.NnsMaxByte = 4
        Me.txt最終送信ＣＮＴ.NnsMaxValue = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.txt最終送信ＣＮＴ.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txt最終送信ＣＮＴ.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.NUMERIC
        Me.txt最終送信ＣＮＴ.NnsMsg = "入力は 0-9999　です。"
        Me.txt最終送信ＣＮＴ.NnsNextFocus = True
        Me.txt最終送信ＣＮＴ.NnsOnlyChar = ""
        Me.txt最終送信ＣＮＴ.NnsSelAll = True
        Me.txt最終送信ＣＮＴ.Nnsﾏｲﾅｽ = False
        Me.txt最終送信ＣＮＴ.Size = New System.Drawing.Size(44, 22)
        Me.txt最終送信ＣＮＴ.TabIndex = 23
        Me.txt最終送信ＣＮＴ.Tag = "22"
        Me.txt最終送信ＣＮＴ.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblレジ番号コメント
        '
        Me.lblレジ番号コメント.BackColor = System.Drawing.Color.Transparent
        Me.lblレジ番号コメント.ForeColor = System.Drawing.Color.Gray
        Me.lblレジ番号コメント.Location = New System.Drawing.Point(288, 124)
        Me.lblレジ番号コメント.Name = "lblレジ番号コメント"
        Me.lblレジ番号コメント.Size = New System.Drawing.Size(162, 22)
        Me.lblレジ番号コメント.TabIndex = 0
        Me.lblレジ番号コメント.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt店舗ｺｰﾄﾞ
        '
        Me.txt店舗ｺｰﾄﾞ.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.txt店舗ｺｰﾄﾞ.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt店舗ｺｰﾄﾞ.HideSelection = False
        Me.txt店舗ｺｰﾄﾞ.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txt店舗ｺｰﾄﾞ.Location = New System.Drawing.Point(238, 95)
        Me.txt店舗ｺｰﾄﾞ.MaxLength = 5
        Me.txt店舗ｺｰﾄﾞ.Name = "txt店舗ｺｰﾄﾞ"
        Me.txt店舗ｺｰﾄﾞ.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.STANDARD
        Me.txt店舗ｺｰﾄﾞ.NnsDecimal = 0
        Me.txt店舗ｺｰﾄﾞ.NnsDefault = ""
        Me.txt店舗ｺｰﾄﾞ.NnsErrValue = False
        Me.txt店舗ｺｰﾄﾞ.NnsExitCheck = True
        Me.txt店舗ｺｰﾄﾞ.NnsFormat = ""
        Me.txt店舗ｺｰﾄﾞ.NnsMaxByte = 5
        Me.txt店舗ｺｰﾄﾞ.NnsMaxValue = New Decimal(New Integer() {99999, 0, 0, 0})
        Me.txt店舗ｺｰﾄﾞ.NnsMinValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txt店舗ｺｰﾄﾞ.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.NUMERIC
        Me.txt店舗ｺｰﾄﾞ.NnsMsg = "入力は 1-99999 です。"
        Me.txt店舗ｺｰﾄﾞ.NnsNextFocus = True
        Me.txt店舗ｺｰﾄﾞ.NnsOnlyChar = ""
        Me.txt店舗ｺｰﾄﾞ.NnsSelAll = True
        Me.txt店舗ｺｰﾄﾞ.Nnsﾏｲﾅｽ = False
        Me.txt店舗ｺｰﾄﾞ.Size = New System.Drawing.Size(44, 22)
        Me.txt店舗ｺｰﾄﾞ.TabIndex = 55
        Me.txt店舗ｺｰﾄﾞ.Tag = "2"
        Me.txt店舗ｺｰﾄﾞ.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lbl店舗ｺｰﾄﾞ
        '
        Me.lbl店舗ｺｰﾄﾞ.BackColor = System.Drawing.Color.Transparent
        Me.lbl店舗ｺｰﾄﾞ.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl店舗ｺｰﾄﾞ.Location = New System.Drawing.Point(21, 94)
        Me.lbl店舗ｺｰﾄﾞ.Name = "lbl店舗ｺｰﾄﾞ"
        Me.lbl店舗ｺｰﾄﾞ.Size = New System.Drawing.Size(197, 22)
        Me.lbl店舗ｺｰﾄﾞ.TabIndex = 56
        Me.lbl店舗ｺｰﾄﾞ.Text = "店舗コード:"
        Me.lbl店舗ｺｰﾄﾞ.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl最終送信ステータスコメント
        '
        Me.lbl最終送信ステータスコメント.BackColor = System.Drawing.Color.Transparent
        Me.lbl最終送信ステータスコメント.ForeColor = System.Drawing.Color.Gray
        Me.lbl最終送信ステータスコメント.Location = New System.Drawing.Point(805, 153)
        Me.lbl最終送信ステータスコメント.Name = "lbl最終送信ステータスコメント"
        Me.lbl最終送信ステータスコメント.Size = New System.Drawing.Size(200, 22)
        Me.lbl最終送信ステータスコメント.TabIndex = 57
        Me.lbl最終送信ステータスコメント.Text = "0-未集信　1-集信済　9-異常終了" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.lbl最終送信ステータスコメント.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl店舗名称
        '
        Me.lbl店舗名称.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lbl店舗名称.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl店舗名称.Location = New System.Drawing.Point(288, 95)
        Me.lbl店舗名称.Name = "lbl店舗名称"
        Me.lbl店舗名称.Size = New System.Drawing.Size(162, 22)
        Me.lbl店舗名称.TabIndex = 59
        Me.lbl店舗名称.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl最終ＥＯＤステータスコメント
        '
        Me.lbl最終ＥＯＤステータスコメント.BackColor = System.Drawing.Color.Transparent
        Me.lbl最終ＥＯＤステータスコメント.ForeColor = System.Drawing.Color.Gray
        Me.lbl最終ＥＯＤステータスコメント.Location = New System.Drawing.Point(286, 456)
        Me.lbl最終ＥＯＤステータスコメント.Name = "lbl最終ＥＯＤステータスコメント"
        Me.lbl最終ＥＯＤステータスコメント.Size = New System.Drawing.Size(200, 22)
        Me.lbl最終ＥＯＤステータスコメント.TabIndex = 60
        Me.lbl最終ＥＯＤステータスコメント.Text = "0-未集信　1-集信済　9-異常終了"
        Me.lbl最終ＥＯＤステータスコメント.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'mFrmMT1204
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1013, 713)
        Me.ControlBox = False
        Me.Controls.Add(Me.lbl最終ＥＯＤステータスコメント)
        Me.Controls.Add(Me.lbl店舗名称)
        Me.Controls.Add(Me.lbl最終送信ステータスコメント)
        Me.Controls.Add(Me.lbl店舗ｺｰﾄﾞ)
        Me.Controls.Add(Me.txt店舗ｺｰﾄﾞ)
        Me.Controls.Add(Me.lbl最終送信ＣＮＴ)
        Me.Controls.Add(Me.txt最終送信ＣＮＴ)
        Me.Controls.Add(Me.lbl最終送信ステータス)
        Me.Controls.Add(Me.txt最終送信ステータス)
        Me.Controls.Add(Me.lbl最終送信時間)
        Me.Controls.Add(Me.txt最終送信時間)
        Me.Controls.Add(Me.lbl最終送信日)
        Me.Controls.Add(Me.txt最終送信日)
        Me.Controls.Add(Me.lbl送信ディレクトリー)
        Me.Controls.Add(Me.txt送信ディレクトリー)
        Me.Controls.Add(Me.lbl配信区分コメント)
        Me.Controls.Add(Me.lbl配信区分)
        Me.Controls.Add(Me.txt配信区分)
        Me.Controls.Add(Me.lbl最終ＥＯＤＣＮＴ)
        Me.Controls.Add(Me.txt最終ＥＯＤＣＮＴ)
        Me.Controls.Add(Me.lbl最終ＥＯＤステータス)
        Me.Controls.Add(Me.txt最終ＥＯＤステータス)
        Me.Controls.Add(Me.lbl最終ＥＯＤ時間)
        Me.Controls.Add(Me.txt最終ＥＯＤ時間)
        Me.Controls.Add(Me.lbl最終ＥＯＤ日)
        Me.Controls.Add(Me.txt最終ＥＯＤ日)
        Me.Controls.Add(Me.lbl最終受信ＣＮＴ)
        Me.Controls.Add(Me.txt最終受信ＣＮＴ)
        Me.Controls.Add(Me.lbl最終受信ステータスコメント)
        Me.Controls.Add(Me.lbl最終受信ステータス)
        Me.Controls.Add(Me.txt最終受信ステータス)
        Me.Controls.Add(Me.lbl最終受信時間)
        Me.Controls.Add(Me.txt最終受信時間)
        Me.Controls.Add(Me.lbl最終受信日)
        Me.Controls.Add(Me.txt最終受信日)
        Me.Controls.Add(Me.lbl受信ディレクトリー)
        Me.Controls.Add(Me.txt受信ディレクトリー)
        Me.Controls.Add(Me.lbl端末タイプ)
        Me.Controls.Add(Me.txt端末タイプ)
        Me.Controls.Add(Me.lbl処理区分)
        Me.Controls.Add(Me.CntHP)
        Me.Controls.Add(Me.lbl送受信休止コメント)
        Me.Controls.Add(Me.lblレジ番号コメント)
        Me.Controls.Add(Me.lblMemo1)
        Me.Controls.Add(Me.lblコンピューター名)
        Me.Controls.Add(Me.txtコンピューター名)
        Me.Controls.Add(Me.lbl送受信休止)
        Me.Controls.Add(Me.txt送受信休止)
        Me.Controls.Add(Me.lblレジ名_漢字)
        Me.Controls.Add(Me.txtレジ名_漢字)
        Me.Controls.Add(Me.lblレジ番号)
        Me.Controls.Add(Me.txtレジ番号)
        Me.Controls.Add(Me.CntFP)
        Me.KeyPreview = True
        Me.Name = "mFrmMT1204"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = ""
        Me.Text = "MT1204レジ集配信メンテナンス"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
