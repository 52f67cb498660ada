Partial Class mFrmMT1205
    Inherits System.Windows.Forms.Form

#Region "Windows フォーム デザイナで生成されたコード "

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.lbl部門 = New System.Windows.Forms.Label
        Me.lbl漢字 = New System.Windows.Forms.Label
        Me.lbl仮名 = New System.Windows.Forms.Label
        Me.lbl分類名称 = New System.Windows.Forms.Label
        Me.lbl分類 = New System.Windows.Forms.Label
        Me.lbl部門区分１ = New System.Windows.Forms.Label
        Me.lbl部門区分２ = New System.Windows.Forms.Label
        Me.CntFP = New cntFkeyPanel.cntFkeyPanel
        Me.lblMemo1 = New System.Windows.Forms.Label
        Me.lbl部門区分１コメント = New System.Windows.Forms.Label
        Me.lbl部門区分２コメント = New System.Windows.Forms.Label
        Me.CntHP = New cntHaedPanel.cntHeadPanel
        Me.lbl処理区分 = New System.Windows.Forms.Label
        Me.txt部門区分２ = New NnsTextBox.NnsTextBox
        Me.txt部門区分１ = New NnsTextBox.NnsTextBox
        Me.txt分類 = New NnsTextBox.NnsTextBox
        Me.txt仮名 = New NnsTextBox.NnsTextBox
        Me.txt漢字 = New NnsTextBox.NnsTextBox
        Me.txt部門 = New NnsTextBox.NnsTextBox
        Me.lbl在庫更新コメント = New System.Windows.Forms.Label
        Me.lbl在庫更新 = New System.Windows.Forms.Label
        Me.txt在庫更新 = New NnsTextBox.NnsTextBox
        Me.lblマイナス部門コメント = New System.Windows.Forms.Label
        Me.lblマイナス部門 = New System.Windows.Forms.Label
        Me.txtマイナス部門 = New NnsTextBox.NnsTextBox
        Me.lbl部門原価率 = New System.Windows.Forms.Label
        Me.txt部門原価率 = New NnsTextBox.NnsTextBox
        Me.lbl委託区分コメント = New System.Windows.Forms.Label
        Me.lbl委託区分 = New System.Windows.Forms.Label
        Me.txt委託区分 = New NnsTextBox.NnsTextBox
        Me.lbl消化区分コメント = New System.Windows.Forms.Label
        Me.lbl消化区分 = New System.Windows.Forms.Label
        Me.txt消化区分 = New NnsTextBox.NnsTextBox
        Me.lbl委託仕入先 = New System.Windows.Forms.Label
        Me.txt委託仕入先 = New NnsTextBox.NnsTextBox
        Me.lbl顧客履歴コメント = New System.Windows.Forms.Label
        Me.lbl顧客履歴 = New System.Windows.Forms.Label
        Me.txt顧客履歴 = New NnsTextBox.NnsTextBox
        Me.lbl顧客更新コメント = New System.Windows.Forms.Label
        Me.lbl顧客更新 = New System.Windows.Forms.Label
        Me.txt顧客更新 = New NnsTextBox.NnsTextBox
        Me.lbl顧客ポイント名称 = New System.Windows.Forms.Label
        Me.lbl顧客ポイント = New System.Windows.Forms.Label
        Me.txt顧客ポイント = New NnsTextBox.NnsTextBox
        Me.lbl委託仕入先名称 = New System.Windows.Forms.Label
        Me.lbl税区分売上コメント = New System.Windows.Forms.Label
        Me.lbl税区分売上 = New System.Windows.Forms.Label
        Me.txt税区分売上 = New NnsTextBox.NnsTextBox
        Me.lbl税区分仕入コメント = New System.Windows.Forms.Label
        Me.lbl税区分仕入 = New System.Windows.Forms.Label
        Me.txt税区分仕入 = New NnsTextBox.NnsTextBox
        Me.lbl税番号 = New System.Windows.Forms.Label
        Me.txt税番号 = New NnsTextBox.NnsTextBox
        Me.lbl税番号名称 = New System.Windows.Forms.Label
        Me.lbl売上値引率 = New System.Windows.Forms.Label
        Me.txt売上値引率 = New NnsTextBox.NnsTextBox
        Me.lbl売上値引開始 = New System.Windows.Forms.Label
        Me.txt売上値引開始 = New NnsTextBox.NnsTextBox
        Me.lbl売上値引終了 = New System.Windows.Forms.Label
        Me.txt売上値引終了 = New NnsTextBox.NnsTextBox
        Me.lbl値引対象１コメント = New System.Windows.Forms.Label
        Me.lbl値引対象１ = New System.Windows.Forms.Label
        Me.txt値引対象１ = New NnsTextBox.NnsTextBox
        Me.lbl値引対象２コメント = New System.Windows.Forms.Label
        Me.lbl値引対象２ = New System.Windows.Forms.Label
        Me.txt値引対象２ = New NnsTextBox.NnsTextBox
        Me.lblゾーン = New System.Windows.Forms.Label
        Me.txtゾーン = New NnsTextBox.NnsTextBox
        Me.lbl部門コメント = New System.Windows.Forms.Label
        Me.lbl免税区分 = New System.Windows.Forms.Label
        Me.txt免税区分 = New NnsTextBox.NnsTextBox
        Me.lbl免税区分名称 = New System.Windows.Forms.Label
        Me.lbl税番号名称２ = New System.Windows.Forms.Label
        Me.lbl税番号２ = New System.Windows.Forms.Label
        Me.txt税番号２ = New NnsTextBox.NnsTextBox
        Me.lbl税番号名称３ = New System.Windows.Forms.Label
        Me.lbl税番号３ = New System.Windows.Forms.Label
        Me.txt税番号３ = New NnsTextBox.NnsTextBox
        Me.SuspendLayout()
        '
        'lbl部門
        '
        Me.lbl部門.BackColor = System.Drawing.Color.Transparent
        Me.lbl部門.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl部門.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl部門.Location = New System.Drawing.Point(8, 112)
        Me.lbl部門.Name = "lbl部門"
        Me.lbl部門.Size = New System.Drawing.Size(152, 22)
        Me.lbl部門.TabIndex = 0
        Me.lbl部門.Text = "部門コード:"
        Me.lbl部門.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl漢字
        '
        Me.lbl漢字.BackColor = System.Drawing.Color.Transparent
        Me.lbl漢字.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl漢字.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl漢字.Location = New System.Drawing.Point(F実行, 156)
        Me.lbl漢字.Name = "lbl漢字"
        Me.lbl漢字.Size = New System.Drawing.Size(152, 22)
        Me.lbl漢字.TabIndex = 0
        Me.lbl漢字.Text = "部門名（漢字）:"
        Me.lbl漢字.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl仮名
        '
        Me.lbl仮名.BackColor = System.Drawing.Color.Transparent
        Me.lbl仮名.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl仮名.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl仮名.Location = New System.Drawing.Point(F実行, 184)
        Me.lbl仮名.Name = "lbl仮名"
        Me.lbl仮名.Size = New System.Drawing.Size(152, 22)
        Me.lbl仮名.TabIndex = 0
        Me.lbl仮名.Text = "部門名（仮名）:"
        Me.lbl仮名.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl分類名称
        '
        Me.lbl分類名称.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lbl分類名称.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl分類名称.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl分類名称.Location = New System.Drawing.Point(212, 212)
        Me.lbl分類名称.Name = "lbl分類名称"
        Me.lbl分類名称.Size = New System.Drawing.Size(276, 22)
        Me.lbl分類名称.TabIndex = 0
        Me.lbl分類名称.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl分類
        '
        Me.lbl分類.BackColor = System.Drawing.Color.Transparent
        Me.lbl分類.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl分類.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl分類.Location = New System.Drawing.Point(F実行, 212)
        Me.lbl分類.Name = "lbl分類"
        Me.lbl分類.Size = New System.Drawing.Size(152, 22)
        Me.lbl分類.TabIndex = 0
        Me.lbl分類.Text = "分類コード:"
        Me.lbl分類.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl部門区分１
        '
        Me.lbl部門区分１.BackColor = System.Drawing.Color.Transparent
        Me.lbl部門区分１.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl部門区分１.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl部門区分１.Location = New System.Drawing.Point(F実行, 240)
        Me.lbl部門区分１.Name = "lbl部門区分１"
        Me.lbl部門区分１.Size = New System.Drawing.Size(152, 22)
        Me.lbl部門区分１.TabIndex = 0
        Me.lbl部門区分１.Text = "部門区分1:"
        Me.lbl部門区分１.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl部門区分２
        '
        Me.lbl部門区分２.BackColor = System.Drawing.Color.Transparent
        Me.lbl部門区分２.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl部門区分２.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl部門区分２.Location = New System.Drawing.Point(F実行, 268)
        Me.lbl部門区分２.Name = "lbl部門区分２"
        Me.lbl部門区分２.Size = New System.Drawing.Size(152, 22)
        Me.lbl部門区分２.TabIndex = 0
        Me.lbl部門区分２.Text = "部門区分2:"
        Me.lbl部門区分２.TextAlign = System.Drawing.ContentAlignment.MiddleRight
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
        Me.lblMemo1.Text = "部門コードを入力してください　１－９９９"
        Me.lblMemo1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl部門区分１コメント
        '
        Me.lbl部門区分１コメント.BackColor = System.Drawing.Color.Transparent
        Me.lbl部門区分１コメント.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl部門区分１コメント.ForeColor = System.Drawing.Color.Gray
        Me.lbl部門区分１コメント.Location = New System.Drawing.Point(212, 240)
        Me.lbl部門区分１コメント.Name = "lbl部門区分１コメント"
        Me.lbl部門区分１コメント.Size = New System.Drawing.Size(276, 22)
        Me.lbl部門区分１コメント.TabIndex = 0
        Me.lbl部門区分１コメント.Text = "0-通常　1-送料 　2-商品券"
        Me.lbl部門区分１コメント.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl部門区分２コメント
        '
        Me.lbl部門区分２コメント.BackColor = System.Drawing.Color.Transparent
        Me.lbl部門区分２コメント.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl部門区分２コメント.ForeColor = System.Drawing.Color.Gray
        Me.lbl部門区分２コメント.Location = New System.Drawing.Point(212, 268)
        Me.lbl部門区分２コメント.Name = "lbl部門区分２コメント"
        Me.lbl部門区分２コメント.Size = New System.Drawing.Size(276, 22)
        Me.lbl部門区分２コメント.TabIndex = 0
        Me.lbl部門区分２コメント.Text = "0-ＳＣ管理  1-ＳＣ管理以外"
        Me.lbl部門区分２コメント.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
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
        'txt部門区分２
        '
        Me.txt部門区分２.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt部門区分２.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt部門区分２.Location = New System.Drawing.Point(164, 268)
        Me.txt部門区分２.Name = "txt部門区分２"
        Me.txt部門区分２.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.DefaultMode
        Me.txt部門区分２.NnsDecimal = 0
        Me.txt部門区分２.NnsDefault = "0"
        Me.txt部門区分２.NnsErrValue = False
        Me.txt部門区分２.NnsExitCheck = True
        Me.txt部門区分２.NnsFormat = ""
        Me.txt部門区分２.NnsMaxByte = 1
        Me.txt部門区分２.NnsMaxValue = New Decimal(New Integer() {2, 0, 0, 0})
        Me.txt部門区分２.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txt部門区分２.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.NumericMode
        Me.txt部門区分２.NnsMsg = "入力は 0,1,2　です。"
        Me.txt部門区分２.NnsNextFocus = True
        Me.txt部門区分２.NnsOnlyChar = ""
        Me.txt部門区分２.NnsSelAll = True
        Me.txt部門区分２.Nnsﾏｲﾅｽ = False
        Me.txt部門区分２.Size = New System.Drawing.Size(28, 22)
        Me.txt部門区分２.TabIndex = 7
        Me.txt部門区分２.Tag = "7"
        Me.txt部門区分２.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txt部門区分１
        '
        Me.txt部門区分１.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt部門区分１.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt部門区分１.Location = New System.Drawing.Point(164, 240)
        Me.txt部門区分１.Name = "txt部門区分１"
        Me.txt部門区分１.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.DefaultMode
        Me.txt部門区分１.NnsDecimal = 0
        Me.txt部門区分１.NnsDefault = "0"
        Me.txt部門区分１.NnsErrValue = False
        Me.txt部門区分１.NnsExitCheck = True
        Me.txt部門区分１.NnsFormat = ""
        Me.txt部門区分１.NnsMaxByte = 1
        Me.txt部門区分１.NnsMaxValue = New Decimal(New Integer() {2, 0, 0, 0})
        Me.txt部門区分１.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txt部門区分１.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.NumericMode
        Me.txt部門区分１.NnsMsg = "入力は 0,1,2　です。"
        Me.txt部門区分１.NnsNextFocus = True
        Me.txt部門区分１.NnsOnlyChar = ""
        Me.txt部門区分１.NnsSelAll = True
        Me.txt部門区分１.Nnsﾏｲﾅｽ = False
        Me.txt部門区分１.Size = New System.Drawing.Size(28, 22)
        Me.txt部門区分１.TabIndex = 6
        Me.txt部門区分１.Tag = "6"
        Me.txt部門区分１.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txt分類
        '
        Me.txt分類.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.txt分類.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt分類.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt分類.Location = New System.Drawing.Point(165, 212)
        Me.txt分類.Name = "txt分類"
        Me.txt分類.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.DefaultMode
        Me.txt分類.NnsDecimal = 0
        Me.txt分類.NnsDefault = "0"
        Me.txt分類.NnsErrValue = False
        Me.txt分類.NnsExitCheck = True
        Me.txt分類.NnsFormat = ""
        Me.txt分類.NnsMaxByte = 4
        Me.txt分類.NnsMaxValue = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.txt分類.NnsMinValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txt分類.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.NumericMode
        Me.txt分類.NnsMsg = "入力は 1-9999　です。"
        Me.txt分類.NnsNextFocus = True
        Me.txt分類.NnsOnlyChar = ""
        Me.txt分類.NnsSelAll = True
        Me.txt分類.Nnsﾏｲﾅｽ = False
        Me.txt分類.Size = New System.Drawing.Size(44, 22)
        Me.txt分類.TabIndex = 5
        Me.txt分類.Tag = "5"
        Me.txt分類.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt仮名
        '
        Me.txt仮名.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt仮名.ImeMode = System.Windows.Forms.ImeMode.KatakanaHalf
        Me.txt仮名.Location = New System.Drawing.Point(164, 184)
        Me.txt仮名.MaxLength = 20
        Me.txt仮名.Name = "txt仮名"
        Me.txt仮名.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.KanaOnly
        Me.txt仮名.NnsDecimal = 0
        Me.txt仮名.NnsDefault = ""
        Me.txt仮名.NnsErrValue = False
        Me.txt仮名.NnsExitCheck = True
        Me.txt仮名.NnsFormat = ""
        Me.txt仮名.NnsMaxByte = 20
        Me.txt仮名.NnsMaxValue = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.txt仮名.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txt仮名.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.DefaultMode
        Me.txt仮名.NnsMsg = ""
        Me.txt仮名.NnsNextFocus = True
        Me.txt仮名.NnsOnlyChar = ""
        Me.txt仮名.NnsSelAll = True
        Me.txt仮名.Nnsﾏｲﾅｽ = False
        Me.txt仮名.Size = New System.Drawing.Size(324, 22)
        Me.txt仮名.TabIndex = 4
        Me.txt仮名.Tag = "4"
        '
        'txt漢字
        '
        Me.txt漢字.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt漢字.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt漢字.Location = New System.Drawing.Point(164, 156)
        Me.txt漢字.MaxLength = 20
        Me.txt漢字.Name = "txt漢字"
        Me.txt漢字.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.DefaultMode
        Me.txt漢字.NnsDecimal = 0
        Me.txt漢字.NnsDefault = ""
        Me.txt漢字.NnsErrValue = False
        Me.txt漢字.NnsExitCheck = True
        Me.txt漢字.NnsFormat = ""
        Me.txt漢字.NnsMaxByte = 20
        Me.txt漢字.NnsMaxValue = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.txt漢字.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txt漢字.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.HankakuZenkakuMode
        Me.txt漢字.NnsMsg = ""
        Me.txt漢字.NnsNextFocus = True
        Me.txt漢字.NnsOnlyChar = ""
        Me.txt漢字.NnsSelAll = True
        Me.txt漢字.Nnsﾏｲﾅｽ = False
        Me.txt漢字.Size = New System.Drawing.Size(324, 22)
        Me.txt漢字.TabIndex = 3
        Me.txt漢字.Tag = "3"
        '
        'txt部門
        '
        Me.txt部門.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.txt部門.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt部門.HideSelection = False
        Me.txt部門.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt部門.Location = New System.Drawing.Point(161, 112)
        Me.txt部門.Name = "txt部門"
        Me.txt部門.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.DefaultMode
        Me.txt部門.NnsDecimal = 0
        Me.txt部門.NnsDefault = ""
        Me.txt部門.NnsErrValue = False
        Me.txt部門.NnsExitCheck = True
        Me.txt部門.NnsFormat = ""
        Me.txt部門.NnsMaxByte = 4
        Me.txt部門.NnsMaxValue = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.txt部門.NnsMinValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txt部門.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.NumericMode
        Me.txt部門.NnsMsg = "入力は 1-9999 です。"
        Me.txt部門.NnsNextFocus = True
        Me.txt部門.NnsOnlyChar = ""
        Me.txt部門.NnsSelAll = True
        Me.txt部門.Nnsﾏｲﾅｽ = False
        Me.txt部門.Size = New System.Drawing.Size(44, 22)
        Me.txt部門.TabIndex = 2
        Me.txt部門.Tag = "2"
        Me.txt部門.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lbl在庫更新コメント
        '
        Me.lbl在庫更新コメント.BackColor = System.Drawing.Color.Transparent
        Me.lbl在庫更新コメント.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl在庫更新コメント.ForeColor = System.Drawing.Color.Gray
        Me.lbl在庫更新コメント.Location = New System.Drawing.Point(212, 296)
        Me.lbl在庫更新コメント.Name = "lbl在庫更新コメント"
        Me.lbl在庫更新コメント.Size = New System.Drawing.Size(276, 22)
        Me.lbl在庫更新コメント.TabIndex = 9
        Me.lbl在庫更新コメント.Text = "0-実棚=棚卸 1-実棚=帳簿在 2-実棚=０　3-除外"
        Me.lbl在庫更新コメント.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl在庫更新
        '
        Me.lbl在庫更新.BackColor = System.Drawing.Color.Transparent
        Me.lbl在庫更新.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl在庫更新.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl在庫更新.Location = New System.Drawing.Point(F実行, 296)
        Me.lbl在庫更新.Name = "lbl在庫更新"
        Me.lbl在庫更新.Size = New System.Drawing.Size(152, 22)
        Me.lbl在庫更新.TabIndex = 8
        Me.lbl在庫更新.Text = "在庫更新:"
        Me.lbl在庫更新.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt在庫更新
        '
        Me.txt在庫更新.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt在庫更新.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt在庫更新.Location = New System.Drawing.Point(164, 296)
        Me.txt在庫更新.Name = "txt在庫更新"
        Me.txt在庫更新.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.DefaultMode
        Me.txt在庫更新.NnsDecimal = 0
        Me.txt在庫更新.NnsDefault = "0"
        Me.txt在庫更新.NnsErrValue = False
        Me.txt在庫更新.NnsExitCheck = True
        Me.txt在庫更新.NnsFormat = ""
        Me.txt在庫更新.NnsMaxByte = 1
        Me.txt在庫更新.NnsMaxValue = New Decimal(New Integer() {3, 0, 0, 0})
        Me.txt在庫更新.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txt在庫更新.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.NumericMode
        Me.txt在庫更新.NnsMsg = "入力は 0,1,2,3　です。"
        Me.txt在庫更新.NnsNextFocus = True
        Me.txt在庫更新.NnsOnlyChar = ""
        Me.txt在庫更新.NnsSelAll = True
        Me.txt在庫更新.Nnsﾏｲﾅｽ = False
        Me.txt在庫更新.Size = New System.Drawing.Size(28, 22)
        Me.txt在庫更新.TabIndex = 8
        Me.txt在庫更新.Tag = "8"
        Me.txt在庫更新.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblマイナス部門コメント
        '
        Me.lblマイナス部門コメント.BackColor = System.Drawing.Color.Transparent
        Me.lblマイナス部門コメント.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblマイナス部門コメント.ForeColor = System.Drawing.Color.Gray
        Me.lblマイナス部門コメント.Location = New System.Drawing.Point(212, 324)
        Me.lblマイナス部門コメント.Name = "lblマイナス部門コメント"
        Me.lblマイナス部門コメント.Size = New System.Drawing.Size(276, 22)
        Me.lblマイナス部門コメント.TabIndex = F実行
        Me.lblマイナス部門コメント.Text = "0-通常　1-マイナス部門（返瓶等）"
        Me.lblマイナス部門コメント.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblマイナス部門
        '
        Me.lblマイナス部門.BackColor = System.Drawing.Color.Transparent
        Me.lblマイナス部門.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblマイナス部門.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblマイナス部門.Location = New System.Drawing.Point(F実行, 324)
        Me.lblマイナス部門.Name = "lblマイナス部門"
        Me.lblマイナス部門.Size = New System.Drawing.Size(152, 22)
        Me.lblマイナス部門.TabIndex = F検索
        Me.lblマイナス部門.Text = "マイナス部門:"
        Me.lblマイナス部門.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtマイナス部門
        '
        Me.txtマイナス部門.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtマイナス部門.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtマイナス部門.Location = New System.Drawing.Point(164, 324)
        Me.txtマイナス部門.Name = "txtマイナス部門"
        Me.txtマイナス部門.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.DefaultMode
        Me.txtマイナス部門.NnsDecimal = 0
        Me.txtマイナス部門.NnsDefault = "0"
        Me.txtマイナス部門.NnsErrValue = False
        Me.txtマイナス部門.NnsExitCheck = True
        Me.txtマイナス部門.NnsFormat = ""
        Me.txtマイナス部門.NnsMaxByte = 1
        Me.txtマイナス部門.NnsMaxValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtマイナス部門.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtマイナス部門.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.NumericMode
        Me.txtマイナス部門.NnsMsg = "入力は 0,1　です。"
        Me.txtマイナス部門.NnsNextFocus = True
        Me.txtマイナス部門.NnsOnlyChar = ""
        Me.txtマイナス部門.NnsSelAll = True
        Me.txtマイナス部門.Nnsﾏｲﾅｽ = False
        Me.txtマイナス部門.Size = New System.Drawing.Size(28, 22)
        Me.txtマイナス部門.TabIndex = 9
        Me.txtマイナス部門.Tag = "9"
        Me.txtマイナス部門.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lbl部門原価率
        '
        Me.lbl部門原価率.BackColor = System.Drawing.Color.Transparent
        Me.lbl部門原価率.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl部門原価率.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl部門原価率.Location = New System.Drawing.Point(F実行, 352)
        Me.lbl部門原価率.Name = "lbl部門原価率"
        Me.lbl部門原価率.Size = New System.Drawing.Size(152, 22)
        Me.lbl部門原価率.TabIndex = 14
        Me.lbl部門原価率.Text = "部門原価率:"
        Me.lbl部門原価率.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt部門原価率
        '
        Me.txt部門原価率.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt部門原価率.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt部門原価率.Location = New System.Drawing.Point(164, 352)
        Me.txt部門原価率.MaxLength = 7
        Me.txt部門原価率.Name = "txt部門原価率"
        Me.txt部門原価率.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.DefaultMode
        Me.txt部門原価率.NnsDecimal = 2
        Me.txt部門原価率.NnsDefault = "0"
        Me.txt部門原価率.NnsErrValue = True
        Me.txt部門原価率.NnsExitCheck = True
        Me.txt部門原価率.NnsFormat = "####0.00"
        Me.txt部門原価率.NnsMaxByte = 5
        Me.txt部門原価率.NnsMaxValue = New Decimal(New Integer() {9999, 0, 0, 131072})
        Me.txt部門原価率.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txt部門原価率.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.NumericMode
        Me.txt部門原価率.NnsMsg = "入力は　0-99.99 までです。"
        Me.txt部門原価率.NnsNextFocus = True
        Me.txt部門原価率.NnsOnlyChar = ""
        Me.txt部門原価率.NnsSelAll = True
        Me.txt部門原価率.Nnsﾏｲﾅｽ = False
        Me.txt部門原価率.Size = New System.Drawing.Size(76, 22)
        Me.txt部門原価率.TabIndex = 10
        Me.txt部門原価率.Tag = "10"
        Me.txt部門原価率.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lbl委託区分コメント
        '
        Me.lbl委託区分コメント.BackColor = System.Drawing.Color.Transparent
        Me.lbl委託区分コメント.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl委託区分コメント.ForeColor = System.Drawing.Color.Gray
        Me.lbl委託区分コメント.Location = New System.Drawing.Point(212, 380)
        Me.lbl委託区分コメント.Name = "lbl委託区分コメント"
        Me.lbl委託区分コメント.Size = New System.Drawing.Size(276, 22)
        Me.lbl委託区分コメント.TabIndex = 16
        Me.lbl委託区分コメント.Text = "0-直営　1-委託"
        Me.lbl委託区分コメント.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl委託区分
        '
        Me.lbl委託区分.BackColor = System.Drawing.Color.Transparent
        Me.lbl委託区分.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl委託区分.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl委託区分.Location = New System.Drawing.Point(F実行, 380)
        Me.lbl委託区分.Name = "lbl委託区分"
        Me.lbl委託区分.Size = New System.Drawing.Size(152, 22)
        Me.lbl委託区分.TabIndex = 15
        Me.lbl委託区分.Text = "委託区分:"
        Me.lbl委託区分.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt委託区分
        '
        Me.txt委託区分.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt委託区分.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt委託区分.Location = New System.Drawing.Point(164, 380)
        Me.txt委託区分.MaxLength = 1
        Me.txt委託区分.Name = "txt委託区分"
        Me.txt委託区分.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.DefaultMode
        Me.txt委託区分.NnsDecimal = 0
        Me.txt委託区分.NnsDefault = "0"
        Me.txt委託区分.NnsErrValue = False
        Me.txt委託区分.NnsExitCheck = True
        Me.txt委託区分.NnsFormat = ""
        Me.txt委託区分.NnsMaxByte = 1
        Me.txt委託区分.NnsMaxValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txt委託区分.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txt委託区分.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.NumericMode
        Me.txt委託区分.NnsMsg = "入力は 0,1　です。"
        Me.txt委託区分.NnsNextFocus = True
        Me.txt委託区分.NnsOnlyChar = ""
        Me.txt委託区分.NnsSelAll = True
        Me.txt委託区分.Nnsﾏｲﾅｽ = False
        Me.txt委託区分.Size = New System.Drawing.Size(28, 22)
        Me.txt委託区分.TabIndex = F検索
        Me.txt委託区分.Tag = "11"
        Me.txt委託区分.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lbl消化区分コメント
        '
        Me.lbl消化区分コメント.BackColor = System.Drawing.Color.Transparent
        Me.lbl消化区分コメント.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl消化区分コメント.ForeColor = System.Drawing.Color.Gray
        Me.lbl消化区分コメント.Location = New System.Drawing.Point(212, 408)
        Me.lbl消化区分コメント.Name = "lbl消化区分コメント"
        Me.lbl消化区分コメント.Size = New System.Drawing.Size(276, 22)
        Me.lbl消化区分コメント.TabIndex = 19
        Me.lbl消化区分コメント.Text = "0-通常　1-消化仕入"
        Me.lbl消化区分コメント.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl消化区分
        '
        Me.lbl消化区分.BackColor = System.Drawing.Color.Transparent
        Me.lbl消化区分.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl消化区分.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl消化区分.Location = New System.Drawing.Point(F実行, 408)
        Me.lbl消化区分.Name = "lbl消化区分"
        Me.lbl消化区分.Size = New System.Drawing.Size(152, 22)
        Me.lbl消化区分.TabIndex = 18
        Me.lbl消化区分.Text = "消化区分:"
        Me.lbl消化区分.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt消化区分
        '
        Me.txt消化区分.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt消化区分.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt消化区分.Location = New System.Drawing.Point(164, 408)
        Me.txt消化区分.MaxLength = 1
        Me.txt消化区分.Name = "txt消化区分"
        Me.txt消化区分.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.DefaultMode
        Me.txt消化区分.NnsDecimal = 0
        Me.txt消化区分.NnsDefault = "0"
        Me.txt消化区分.NnsErrValue = False
        Me.txt消化区分.NnsExitCheck = True
        Me.txt消化区分.NnsFormat = ""
        Me.txt消化区分.NnsMaxByte = 1
        Me.txt消化区分.NnsMaxValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txt消化区分.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txt消化区分.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.NumericMode
        Me.txt消化区分.NnsMsg = "入力は 0,1　です。"
        Me.txt消化区分.NnsNextFocus = True
        Me.txt消化区分.NnsOnlyChar = ""
        Me.txt消化区分.NnsSelAll = True
        Me.txt消化区分.Nnsﾏｲﾅｽ = False
        Me.txt消化区分.Size = New System.Drawing.Size(28, 22)
        Me.txt消化区分.TabIndex = F実行
        Me.txt消化区分.Tag = "12"
        Me.txt消化区分.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lbl委託仕入先
        '
        Me.lbl委託仕入先.BackColor = System.Drawing.Color.Transparent
        Me.lbl委託仕入先.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl委託仕入先.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl委託仕入先.Location = New System.Drawing.Point(F実行, 436)
        Me.lbl委託仕入先.Name = "lbl委託仕入先"
        Me.lbl委託仕入先.Size = New System.Drawing.Size(152, 22)
        Me.lbl委託仕入先.TabIndex = 21
        Me.lbl委託仕入先.Text = "委託仕入先:"
        Me.lbl委託仕入先.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt委託仕入先
        '
        Me.txt委託仕入先.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt委託仕入先.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt委託仕入先.Location = New System.Drawing.Point(164, 436)
        Me.txt委託仕入先.MaxLength = 6
        Me.txt委託仕入先.Name = "txt委託仕入先"
        Me.txt委託仕入先.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.DefaultMode
        Me.txt委託仕入先.NnsDecimal = 0
        Me.txt委託仕入先.NnsDefault = "0"
        Me.txt委託仕入先.NnsErrValue = False
        Me.txt委託仕入先.NnsExitCheck = True
        Me.txt委託仕入先.NnsFormat = "000000"
        Me.txt委託仕入先.NnsMaxByte = 6
        Me.txt委託仕入先.NnsMaxValue = New Decimal(New Integer() {999999, 0, 0, 0})
        Me.txt委託仕入先.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txt委託仕入先.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.NumericMode
        Me.txt委託仕入先.NnsMsg = "入力は　0-999999 までです。"
        Me.txt委託仕入先.NnsNextFocus = True
        Me.txt委託仕入先.NnsOnlyChar = ""
        Me.txt委託仕入先.NnsSelAll = True
        Me.txt委託仕入先.Nnsﾏｲﾅｽ = False
        Me.txt委託仕入先.Size = New System.Drawing.Size(56, 22)
        Me.txt委託仕入先.TabIndex = F担当
        Me.txt委託仕入先.Tag = "13"
        Me.txt委託仕入先.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lbl顧客履歴コメント
        '
        Me.lbl顧客履歴コメント.BackColor = System.Drawing.Color.Transparent
        Me.lbl顧客履歴コメント.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl顧客履歴コメント.ForeColor = System.Drawing.Color.Gray
        Me.lbl顧客履歴コメント.Location = New System.Drawing.Point(212, 464)
        Me.lbl顧客履歴コメント.Name = "lbl顧客履歴コメント"
        Me.lbl顧客履歴コメント.Size = New System.Drawing.Size(276, 22)
        Me.lbl顧客履歴コメント.TabIndex = 24
        Me.lbl顧客履歴コメント.Text = "0-顧客履歴対象　1-顧客履歴対象外"
        Me.lbl顧客履歴コメント.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl顧客履歴
        '
        Me.lbl顧客履歴.BackColor = System.Drawing.Color.Transparent
        Me.lbl顧客履歴.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl顧客履歴.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl顧客履歴.Location = New System.Drawing.Point(F実行, 464)
        Me.lbl顧客履歴.Name = "lbl顧客履歴"
        Me.lbl顧客履歴.Size = New System.Drawing.Size(152, 22)
        Me.lbl顧客履歴.TabIndex = 23
        Me.lbl顧客履歴.Text = "顧客履歴:"
        Me.lbl顧客履歴.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt顧客履歴
        '
        Me.txt顧客履歴.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt顧客履歴.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt顧客履歴.Location = New System.Drawing.Point(164, 464)
        Me.txt顧客履歴.MaxLength = 1
        Me.txt顧客履歴.Name = "txt顧客履歴"
        Me.txt顧客履歴.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.DefaultMode
        Me.txt顧客履歴.NnsDecimal = 0
        Me.txt顧客履歴.NnsDefault = "0"
        Me.txt顧客履歴.NnsErrValue = False
        Me.txt顧客履歴.NnsExitCheck = True
        Me.txt顧客履歴.NnsFormat = ""
        Me.txt顧客履歴.NnsMaxByte = 1
        Me.txt顧客履歴.NnsMaxValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txt顧客履歴.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txt顧客履歴.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.NumericMode
        Me.txt顧客履歴.NnsMsg = "入力は 0,1　です。"
        Me.txt顧客履歴.NnsNextFocus = True
        Me.txt顧客履歴.NnsOnlyChar = ""
        Me.txt顧客履歴.NnsSelAll = True
        Me.txt顧客履歴.Nnsﾏｲﾅｽ = False
        Me.txt顧客履歴.Size = New System.Drawing.Size(28, 22)
        Me.txt顧客履歴.TabIndex = 14
        Me.txt顧客履歴.Tag = "14"
        Me.txt顧客履歴.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lbl顧客更新コメント
        '
        Me.lbl顧客更新コメント.BackColor = System.Drawing.Color.Transparent
        Me.lbl顧客更新コメント.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl顧客更新コメント.ForeColor = System.Drawing.Color.Gray
        Me.lbl顧客更新コメント.Location = New System.Drawing.Point(212, 492)
        Me.lbl顧客更新コメント.Name = "lbl顧客更新コメント"
        Me.lbl顧客更新コメント.Size = New System.Drawing.Size(276, 22)
        Me.lbl顧客更新コメント.TabIndex = 27
        Me.lbl顧客更新コメント.Text = "0-顧客更新対象　1-顧客更新対象外"
        Me.lbl顧客更新コメント.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl顧客更新
        '
        Me.lbl顧客更新.BackColor = System.Drawing.Color.Transparent
        Me.lbl顧客更新.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl顧客更新.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl顧客更新.Location = New System.Drawing.Point(F実行, 492)
        Me.lbl顧客更新.Name = "lbl顧客更新"
        Me.lbl顧客更新.Size = New System.Drawing.Size(152, 22)
        Me.lbl顧客更新.TabIndex = 26
        Me.lbl顧客更新.Text = "顧客更新:"
        Me.lbl顧客更新.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt顧客更新
        '
        Me.txt顧客更新.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt顧客更新.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt顧客更新.Location = New System.Drawing.Point(164, 492)
        Me.txt顧客更新.MaxLength = 1
        Me.txt顧客更新.Name = "txt顧客更新"
        Me.txt顧客更新.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.DefaultMode
        Me.txt顧客更新.NnsDecimal = 0
        Me.txt顧客更新.NnsDefault = "0"
        Me.txt顧客更新.NnsErrValue = False
        Me.txt顧客更新.NnsExitCheck = True
        Me.txt顧客更新.NnsFormat = ""
        Me.txt顧客更新.NnsMaxByte = 1
        Me.txt顧客更新.NnsMaxValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txt顧客更新.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txt顧客更新.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.NumericMode
        Me.txt顧客更新.NnsMsg = "入力は 0,1　です。"
        Me.txt顧客更新.NnsNextFocus = True
        Me.txt顧客更新.NnsOnlyChar = ""
        Me.txt顧客更新.NnsSelAll = True
        Me.txt顧客更新.Nnsﾏｲﾅｽ = False
        Me.txt顧客更新.Size = New System.Drawing.Size(28, 22)
        Me.txt顧客更新.TabIndex = 15
        Me.txt顧客更新.Tag = "15"
        Me.txt顧客更新.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lbl顧客ポイント名称
        '
        Me.lbl顧客ポイント名称.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lbl顧客ポイント名称.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl顧客ポイント名称.ForeColor = System.Drawing.Color.Black
        Me.lbl顧客ポイント名称.Location = New System.Drawing.Point(212, 520)
        Me.lbl顧客ポイント名称.Name = "lbl顧客ポイント名称"
        Me.lbl顧客ポイント名称.Size = New System.Drawing.Size(276, 22)
        Me.lbl顧客ポイント名称.TabIndex = 30
        Me.lbl顧客ポイント名称.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl顧客ポイント
        '
        Me.lbl顧客ポイント.BackColor = System.Drawing.Color.Transparent
        Me.lbl顧客ポイント.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl顧客ポイント.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl顧客ポイント.Location = New System.Drawing.Point(F実行, 520)
        Me.lbl顧客ポイント.Name = "lbl顧客ポイント"
        Me.lbl顧客ポイント.Size = New System.Drawing.Size(152, 22)
        Me.lbl顧客ポイント.TabIndex = 29
        Me.lbl顧客ポイント.Text = "顧客ポイント倍数:"
        Me.lbl顧客ポイント.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt顧客ポイント
        '
        Me.txt顧客ポイント.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt顧客ポイント.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt顧客ポイント.Location = New System.Drawing.Point(164, 520)
        Me.txt顧客ポイント.Name = "txt顧客ポイント"
        Me.txt顧客ポイント.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.DefaultMode
        Me.txt顧客ポイント.NnsDecimal = 0
        Me.txt顧客ポイント.NnsDefault = "0"
        Me.txt顧客ポイント.NnsErrValue = False
        Me.txt顧客ポイント.NnsExitCheck = True
        Me.txt顧客ポイント.NnsFormat = ""
        Me.txt顧客ポイント.NnsMaxByte = 2
        Me.txt顧客ポイント.NnsMaxValue = New Decimal(New Integer() {99, 0, 0, 0})
        Me.txt顧客ポイント.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txt顧客ポイント.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.NumericMode
        Me.txt顧客ポイント.NnsMsg = "入力は 0-99　です。"
        Me.txt顧客ポイント.NnsNextFocus = True
        Me.txt顧客ポイント.NnsOnlyChar = ""
        Me.txt顧客ポイント.NnsSelAll = True
        Me.txt顧客ポイント.Nnsﾏｲﾅｽ = False
        Me.txt顧客ポイント.Size = New System.Drawing.Size(28, 22)
        Me.txt顧客ポイント.TabIndex = 16
        Me.txt顧客ポイント.Tag = "16"
        Me.txt顧客ポイント.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lbl委託仕入先名称
        '
        Me.lbl委託仕入先名称.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lbl委託仕入先名称.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl委託仕入先名称.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl委託仕入先名称.Location = New System.Drawing.Point(220, 436)
        Me.lbl委託仕入先名称.Name = "lbl委託仕入先名称"
        Me.lbl委託仕入先名称.Size = New System.Drawing.Size(276, 22)
        Me.lbl委託仕入先名称.TabIndex = 31
        Me.lbl委託仕入先名称.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl税区分売上コメント
        '
        Me.lbl税区分売上コメント.BackColor = System.Drawing.Color.Transparent
        Me.lbl税区分売上コメント.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl税区分売上コメント.ForeColor = System.Drawing.Color.Gray
        Me.lbl税区分売上コメント.Location = New System.Drawing.Point(716, 212)
        Me.lbl税区分売上コメント.Name = "lbl税区分売上コメント"
        Me.lbl税区分売上コメント.Size = New System.Drawing.Size(276, 22)
        Me.lbl税区分売上コメント.TabIndex = 34
        Me.lbl税区分売上コメント.Text = "0-外税　1-内税　2-非課税"
        Me.lbl税区分売上コメント.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl税区分売上
        '
        Me.lbl税区分売上.BackColor = System.Drawing.Color.Transparent
        Me.lbl税区分売上.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl税区分売上.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl税区分売上.Location = New System.Drawing.Point(516, 212)
        Me.lbl税区分売上.Name = "lbl税区分売上"
        Me.lbl税区分売上.Size = New System.Drawing.Size(152, 22)
        Me.lbl税区分売上.TabIndex = 33
        Me.lbl税区分売上.Text = "税区分（売上）:"
        Me.lbl税区分売上.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt税区分売上
        '
        Me.txt税区分売上.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt税区分売上.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt税区分売上.Location = New System.Drawing.Point(668, 212)
        Me.txt税区分売上.Name = "txt税区分売上"
        Me.txt税区分売上.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.DefaultMode
        Me.txt税区分売上.NnsDecimal = 0
        Me.txt税区分売上.NnsDefault = "0"
        Me.txt税区分売上.NnsErrValue = False
        Me.txt税区分売上.NnsExitCheck = True
        Me.txt税区分売上.NnsFormat = ""
        Me.txt税区分売上.NnsMaxByte = 1
        Me.txt税区分売上.NnsMaxValue = New Decimal(New Integer() {2, 0, 0, 0})
        Me.txt税区分売上.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txt税区分売上.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.NumericMode
        Me.txt税区分売上.NnsMsg = "入力は 0,1,2　です。"
        Me.txt税区分売上.NnsNextFocus = True
        Me.txt税区分売上.NnsOnlyChar = ""
        Me.txt税区分売上.NnsSelAll = True
        Me.txt税区分売上.Nnsﾏｲﾅｽ = False
        Me.txt税区分売上.Size = New System.Drawing.Size(28, 22)
        Me.txt税区分売上.TabIndex = F設定
        Me.txt税区分売上.Tag = "17"
        Me.txt税区分売上.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lbl税区分仕入コメント
        '
        Me.lbl税区分仕入コメント.BackColor = System.Drawing.Color.Transparent
        Me.lbl税区分仕入コメント.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl税区分仕入コメント.ForeColor = System.Drawing.Color.Gray
        Me.lbl税区分仕入コメント.Location = New System.Drawing.Point(716, 240)
        Me.lbl税区分仕入コメント.Name = "lbl税区分仕入コメント"
        Me.lbl税区分仕入コメント.Size = New System.Drawing.Size(276, 22)
        Me.lbl税区分仕入コメント.TabIndex = 37
        Me.lbl税区分仕入コメント.Text = "0-外税　1-内税　2-非課税"
        Me.lbl税区分仕入コメント.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl税区分仕入
        '
        Me.lbl税区分仕入.BackColor = System.Drawing.Color.Transparent
        Me.lbl税区分仕入.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl税区分仕入.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl税区分仕入.Location = New System.Drawing.Point(516, 240)
        Me.lbl税区分仕入.Name = "lbl税区分仕入"
        Me.lbl税区分仕入.Size = New System.Drawing.Size(152, 22)
        Me.lbl税区分仕入.TabIndex = 36
        Me.lbl税区分仕入.Text = "税区分（仕入）:"
        Me.lbl税区分仕入.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt税区分仕入
        '
        Me.txt税区分仕入.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt税区分仕入.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt税区分仕入.Location = New System.Drawing.Point(668, 240)
        Me.txt税区分仕入.Name = "txt税区分仕入"
        Me.txt税区分仕入.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.DefaultMode
        Me.txt税区分仕入.NnsDecimal = 0
        Me.txt税区分仕入.NnsDefault = "0"
        Me.txt税区分仕入.NnsErrValue = False
        Me.txt税区分仕入.NnsExitCheck = True
        Me.txt税区分仕入.NnsFormat = ""
        Me.txt税区分仕入.NnsMaxByte = 1
        Me.txt税区分仕入.NnsMaxValue = New Decimal(New Integer() {2, 0, 0, 0})
        Me.txt税区分仕入.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txt税区分仕入.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.NumericMode
        Me.txt税区分仕入.NnsMsg = "入力は 0,1,2　です。"
        Me.txt税区分仕入.NnsNextFocus = True
        Me.txt税区分仕入.NnsOnlyChar = ""
        Me.txt税区分仕入.NnsSelAll = True
        Me.txt税区分仕入.Nnsﾏｲﾅｽ = False
        Me.txt税区分仕入.Size = New System.Drawing.Size(28, 22)
        Me.txt税区分仕入.TabIndex = 18
        Me.txt税区分仕入.Tag = "18"
        Me.txt税区分仕入.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lbl税番号
        '
        Me.lbl税番号.BackColor = System.Drawing.Color.Transparent
        Me.lbl税番号.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl税番号.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl税番号.Location = New System.Drawing.Point(516, 268)
        Me.lbl税番号.Name = "lbl税番号"
        Me.lbl税番号.Size = New System.Drawing.Size(152, 22)
        Me.lbl税番号.TabIndex = 39
        Me.lbl税番号.Text = "税テーブルＮＯ:"
        Me.lbl税番号.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt税番号
        '
        Me.txt税番号.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt税番号.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt税番号.Location = New System.Drawing.Point(668, 268)
        Me.txt税番号.Name = "txt税番号"
        Me.txt税番号.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.DefaultMode
        Me.txt税番号.NnsDecimal = 0
        Me.txt税番号.NnsDefault = "0"
        Me.txt税番号.NnsErrValue = False
        Me.txt税番号.NnsExitCheck = True
        Me.txt税番号.NnsFormat = ""
        Me.txt税番号.NnsMaxByte = 2
        Me.txt税番号.NnsMaxValue = New Decimal(New Integer() {99, 0, 0, 0})
        Me.txt税番号.NnsMinValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txt税番号.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.NumericMode
        Me.txt税番号.NnsMsg = "入力は 1-99　です。"
        Me.txt税番号.NnsNextFocus = True
        Me.txt税番号.NnsOnlyChar = ""
        Me.txt税番号.NnsSelAll = True
        Me.txt税番号.Nnsﾏｲﾅｽ = False
        Me.txt税番号.Size = New System.Drawing.Size(28, 22)
        Me.txt税番号.TabIndex = 19
        Me.txt税番号.Tag = "19"
        Me.txt税番号.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lbl税番号名称
        '
        Me.lbl税番号名称.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lbl税番号名称.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl税番号名称.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl税番号名称.Location = New System.Drawing.Point(712, 268)
        Me.lbl税番号名称.Name = "lbl税番号名称"
        Me.lbl税番号名称.Size = New System.Drawing.Size(276, 22)
        Me.lbl税番号名称.TabIndex = 40
        Me.lbl税番号名称.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl売上値引率
        '
        Me.lbl売上値引率.BackColor = System.Drawing.Color.Transparent
        Me.lbl売上値引率.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl売上値引率.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl売上値引率.Location = New System.Drawing.Point(516, 296)
        Me.lbl売上値引率.Name = "lbl売上値引率"
        Me.lbl売上値引率.Size = New System.Drawing.Size(152, 22)
        Me.lbl売上値引率.TabIndex = 42
        Me.lbl売上値引率.Text = "売上値引率:"
        Me.lbl売上値引率.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt売上値引率
        '
        Me.txt売上値引率.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt売上値引率.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt売上値引率.Location = New System.Drawing.Point(668, 296)
        Me.txt売上値引率.MaxLength = 4
        Me.txt売上値引率.Name = "txt売上値引率"
        Me.txt売上値引率.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.DefaultMode
        Me.txt売上値引率.NnsDecimal = 2
        Me.txt売上値引率.NnsDefault = "0"
        Me.txt売上値引率.NnsErrValue = False
        Me.txt売上値引率.NnsExitCheck = True
        Me.txt売上値引率.NnsFormat = "####0.00"
        Me.txt売上値引率.NnsMaxByte = 5
        Me.txt売上値引率.NnsMaxValue = New Decimal(New Integer() {9999, 0, 0, 131072})
        Me.txt売上値引率.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txt売上値引率.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.NumericMode
        Me.txt売上値引率.NnsMsg = "入力は　0-99.99 までです。"
        Me.txt売上値引率.NnsNextFocus = True
        Me.txt売上値引率.NnsOnlyChar = ""
        Me.txt売上値引率.NnsSelAll = True
        Me.txt売上値引率.Nnsﾏｲﾅｽ = False
        Me.txt売上値引率.Size = New System.Drawing.Size(76, 22)
        Me.txt売上値引率.TabIndex = 20
        Me.txt売上値引率.Tag = "20"
        Me.txt売上値引率.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lbl売上値引開始
        '
        Me.lbl売上値引開始.BackColor = System.Drawing.Color.Transparent
        Me.lbl売上値引開始.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl売上値引開始.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl売上値引開始.Location = New System.Drawing.Point(516, 324)
        Me.lbl売上値引開始.Name = "lbl売上値引開始"
        Me.lbl売上値引開始.Size = New System.Drawing.Size(152, 22)
        Me.lbl売上値引開始.TabIndex = 44
        Me.lbl売上値引開始.Text = "売上値引率開始日:"
        Me.lbl売上値引開始.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt売上値引開始
        '
        Me.txt売上値引開始.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt売上値引開始.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt売上値引開始.Location = New System.Drawing.Point(668, 324)
        Me.txt売上値引開始.Name = "txt売上値引開始"
        Me.txt売上値引開始.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.DefaultMode
        Me.txt売上値引開始.NnsDecimal = 2
        Me.txt売上値引開始.NnsDefault = ""
        Me.txt売上値引開始.NnsErrValue = False
        Me.txt売上値引開始.NnsExitCheck = True
        Me.txt売上値引開始.NnsFormat = "0000/00/00"
        Me.txt売上値引開始.NnsMaxByte = 8
        Me.txt売上値引開始.NnsMaxValue = New Decimal(New Integer() {99999999, 0, 0, 0})
        Me.txt売上値引開始.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txt売上値引開始.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.DateMode
        Me.txt売上値引開始.NnsMsg = "入力は　日付 です。"
        Me.txt売上値引開始.NnsNextFocus = True
        Me.txt売上値引開始.NnsOnlyChar = ""
        Me.txt売上値引開始.NnsSelAll = True
        Me.txt売上値引開始.Nnsﾏｲﾅｽ = False
        Me.txt売上値引開始.Size = New System.Drawing.Size(92, 22)
        Me.txt売上値引開始.TabIndex = 21
        Me.txt売上値引開始.Tag = "21"
        Me.txt売上値引開始.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lbl売上値引終了
        '
        Me.lbl売上値引終了.BackColor = System.Drawing.Color.Transparent
        Me.lbl売上値引終了.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl売上値引終了.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl売上値引終了.Location = New System.Drawing.Point(516, 352)
        Me.lbl売上値引終了.Name = "lbl売上値引終了"
        Me.lbl売上値引終了.Size = New System.Drawing.Size(152, 22)
        Me.lbl売上値引終了.TabIndex = 46
        Me.lbl売上値引終了.Text = "売上値引率終了日:"
        Me.lbl売上値引終了.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt売上値引終了
        '
        Me.txt売上値引終了.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt売上値引終了.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt売上値引終了.Location = New System.Drawing.Point(668, 352)
        Me.txt売上値引終了.Name = "txt売上値引終了"
        Me.txt売上値引終了.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.DefaultMode
        Me.txt売上値引終了.NnsDecimal = 2
        Me.txt売上値引終了.NnsDefault = ""
        Me.txt売上値引終了.NnsErrValue = False
        Me.txt売上値引終了.NnsExitCheck = True
        Me.txt売上値引終了.NnsFormat = "0000/00/00"
        Me.txt売上値引終了.NnsMaxByte = 8
        Me.txt売上値引終了.NnsMaxValue = New Decimal(New Integer() {99999999, 0, 0, 0})
        Me.txt売上値引終了.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txt売上値引終了.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.DateMode
        Me.txt売上値引終了.NnsMsg = "入力は　日付 です。"
        Me.txt売上値引終了.NnsNextFocus = True
        Me.txt売上値引終了.NnsOnlyChar = ""
        Me.txt売上値引終了.NnsSelAll = True
        Me.txt売上値引終了.Nnsﾏｲﾅｽ = False
        Me.txt売上値引終了.Size = New System.Drawing.Size(92, 22)
        Me.txt売上値引終了.TabIndex = 22
        Me.txt売上値引終了.Tag = "22"
        Me.txt売上値引終了.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lbl値引対象１コメント
        '
        Me.lbl値引対象１コメント.BackColor = System.Drawing.Color.Transparent
        Me.lbl値引対象１コメント.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl値引対象１コメント.ForeColor = System.Drawing.Color.Gray
        Me.lbl値引対象１コメント.Location = New System.Drawing.Point(716, 380)
        Me.lbl値引対象１コメント.Name = "lbl値引対象１コメント"
        Me.lbl値引対象１コメント.Size = New System.Drawing.Size(276, 22)
        Me.lbl値引対象１コメント.TabIndex = 49
        Me.lbl値引対象１コメント.Text = "0-値引１対象　1-値引１対象外"
        Me.lbl値引対象１コメント.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl値引対象１
        '
        Me.lbl値引対象１.BackColor = System.Drawing.Color.Transparent
        Me.lbl値引対象１.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl値引対象１.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl値引対象１.Location = New System.Drawing.Point(516, 380)
        Me.lbl値引対象１.Name = "lbl値引対象１"
        Me.lbl値引対象１.Size = New System.Drawing.Size(152, 22)
        Me.lbl値引対象１.TabIndex = 48
        Me.lbl値引対象１.Text = "値引対象１:"
        Me.lbl値引対象１.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt値引対象１
        '
        Me.txt値引対象１.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt値引対象１.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt値引対象１.Location = New System.Drawing.Point(668, 380)
        Me.txt値引対象１.Name = "txt値引対象１"
        Me.txt値引対象１.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.DefaultMode
        Me.txt値引対象１.NnsDecimal = 0
        Me.txt値引対象１.NnsDefault = "0"
        Me.txt値引対象１.NnsErrValue = False
        Me.txt値引対象１.NnsExitCheck = True
        Me.txt値引対象１.NnsFormat = ""
        Me.txt値引対象１.NnsMaxByte = 1
        Me.txt値引対象１.NnsMaxValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txt値引対象１.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txt値引対象１.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.NumericMode
        Me.txt値引対象１.NnsMsg = "入力は 0,1　です。"
        Me.txt値引対象１.NnsNextFocus = True
        Me.txt値引対象１.NnsOnlyChar = ""
        Me.txt値引対象１.NnsSelAll = True
        Me.txt値引対象１.Nnsﾏｲﾅｽ = False
        Me.txt値引対象１.Size = New System.Drawing.Size(28, 22)
        Me.txt値引対象１.TabIndex = 23
        Me.txt値引対象１.Tag = "23"
        Me.txt値引対象１.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lbl値引対象２コメント
        '
        Me.lbl値引対象２コメント.BackColor = System.Drawing.Color.Transparent
        Me.lbl値引対象２コメント.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl値引対象２コメント.ForeColor = System.Drawing.Color.Gray
        Me.lbl値引対象２コメント.Location = New System.Drawing.Point(716, 408)
        Me.lbl値引対象２コメント.Name = "lbl値引対象２コメント"
        Me.lbl値引対象２コメント.Size = New System.Drawing.Size(276, 22)
        Me.lbl値引対象２コメント.TabIndex = 52
        Me.lbl値引対象２コメント.Text = "0-按分対象　　1-按分対象外"
        Me.lbl値引対象２コメント.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl値引対象２
        '
        Me.lbl値引対象２.BackColor = System.Drawing.Color.Transparent
        Me.lbl値引対象２.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl値引対象２.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl値引対象２.Location = New System.Drawing.Point(516, 408)
        Me.lbl値引対象２.Name = "lbl値引対象２"
        Me.lbl値引対象２.Size = New System.Drawing.Size(152, 22)
        Me.lbl値引対象２.TabIndex = 51
        Me.lbl値引対象２.Text = "値引対象２:"
        Me.lbl値引対象２.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt値引対象２
        '
        Me.txt値引対象２.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt値引対象２.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt値引対象２.Location = New System.Drawing.Point(668, 408)
        Me.txt値引対象２.Name = "txt値引対象２"
        Me.txt値引対象２.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.DefaultMode
        Me.txt値引対象２.NnsDecimal = 0
        Me.txt値引対象２.NnsDefault = "0"
        Me.txt値引対象２.NnsErrValue = False
        Me.txt値引対象２.NnsExitCheck = True
        Me.txt値引対象２.NnsFormat = ""
        Me.txt値引対象２.NnsMaxByte = 1
        Me.txt値引対象２.NnsMaxValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txt値引対象２.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txt値引対象２.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.NumericMode
        Me.txt値引対象２.NnsMsg = "入力は 0,1　です。"
        Me.txt値引対象２.NnsNextFocus = True
        Me.txt値引対象２.NnsOnlyChar = ""
        Me.txt値引対象２.NnsSelAll = True
        Me.txt値引対象２.Nnsﾏｲﾅｽ = False
        Me.txt値引対象２.Size = New System.Drawing.Size(28, 22)
        Me.txt値引対象２.TabIndex = 24
        Me.txt値引対象２.Tag = "24"
        Me.txt値引対象２.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblゾーン
        '
        Me.lblゾーン.BackColor = System.Drawing.Color.Transparent
        Me.lblゾーン.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblゾーン.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblゾーン.Location = New System.Drawing.Point(516, 436)
        Me.lblゾーン.Name = "lblゾーン"
        Me.lblゾーン.Size = New System.Drawing.Size(152, 22)
        Me.lblゾーン.TabIndex = 54
        Me.lblゾーン.Text = "ゾーンコード:"
        Me.lblゾーン.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtゾーン
        '
        Me.txtゾーン.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtゾーン.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtゾーン.Location = New System.Drawing.Point(668, 436)
        Me.txtゾーン.Name = "txtゾーン"
        Me.txtゾーン.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.DefaultMode
        Me.txtゾーン.NnsDecimal = 2
        Me.txtゾーン.NnsDefault = ""
        Me.txtゾーン.NnsErrValue = False
        Me.txtゾーン.NnsExitCheck = True
        Me.txtゾーン.NnsFormat = "000"
        Me.txtゾーン.NnsMaxByte = 3
        Me.txtゾーン.NnsMaxValue = New Decimal(New Integer() {999, 0, 0, 0})
        Me.txtゾーン.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtゾーン.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.NumericMode
        Me.txtゾーン.NnsMsg = "入力は　0-999 までです。"
        Me.txtゾーン.NnsNextFocus = True
        Me.txtゾーン.NnsOnlyChar = ""
        Me.txtゾーン.NnsSelAll = True
        Me.txtゾーン.Nnsﾏｲﾅｽ = False
        Me.txtゾーン.Size = New System.Drawing.Size(36, 22)
        Me.txtゾーン.TabIndex = 25
        Me.txtゾーン.Tag = "25"
        Me.txtゾーン.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lbl部門コメント
        '
        Me.lbl部門コメント.BackColor = System.Drawing.Color.Transparent
        Me.lbl部門コメント.ForeColor = System.Drawing.Color.Gray
        Me.lbl部門コメント.Location = New System.Drawing.Point(208, 112)
        Me.lbl部門コメント.Name = "lbl部門コメント"
        Me.lbl部門コメント.Size = New System.Drawing.Size(260, 22)
        Me.lbl部門コメント.TabIndex = 0
        Me.lbl部門コメント.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl免税区分
        '
        Me.lbl免税区分.BackColor = System.Drawing.Color.Transparent
        Me.lbl免税区分.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl免税区分.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl免税区分.Location = New System.Drawing.Point(F実行, 548)
        Me.lbl免税区分.Name = "lbl免税区分"
        Me.lbl免税区分.Size = New System.Drawing.Size(152, 22)
        Me.lbl免税区分.TabIndex = 56
        Me.lbl免税区分.Text = "免税区分:"
        Me.lbl免税区分.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl免税区分.Visible = False
        '
        'txt免税区分
        '
        Me.txt免税区分.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt免税区分.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt免税区分.Location = New System.Drawing.Point(164, 548)
        Me.txt免税区分.MaxLength = 1
        Me.txt免税区分.Name = "txt免税区分"
        Me.txt免税区分.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.DefaultMode
        Me.txt免税区分.NnsDecimal = 0
        Me.txt免税区分.NnsDefault = " "
        Me.txt免税区分.NnsErrValue = False
        Me.txt免税区分.NnsExitCheck = True
        Me.txt免税区分.NnsFormat = ""
        Me.txt免税区分.NnsMaxByte = 1
        Me.txt免税区分.NnsMaxValue = New Decimal(New Integer() {8, 0, 0, 0})
        Me.txt免税区分.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txt免税区分.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.NumericMode
        Me.txt免税区分.NnsMsg = "入力は 0-8　です。"
        Me.txt免税区分.NnsNextFocus = True
        Me.txt免税区分.NnsOnlyChar = ""
        Me.txt免税区分.NnsSelAll = True
        Me.txt免税区分.Nnsﾏｲﾅｽ = False
        Me.txt免税区分.Size = New System.Drawing.Size(28, 22)
        Me.txt免税区分.TabIndex = 55
        Me.txt免税区分.Tag = "28"
        Me.txt免税区分.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txt免税区分.Visible = False
        '
        'lbl免税区分名称
        '
        Me.lbl免税区分名称.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lbl免税区分名称.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl免税区分名称.ForeColor = System.Drawing.Color.Black
        Me.lbl免税区分名称.Location = New System.Drawing.Point(212, 548)
        Me.lbl免税区分名称.Name = "lbl免税区分名称"
        Me.lbl免税区分名称.Size = New System.Drawing.Size(276, 22)
        Me.lbl免税区分名称.TabIndex = 57
        Me.lbl免税区分名称.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl免税区分名称.Visible = False
        '
        'lbl税番号名称２
        '
        Me.lbl税番号名称２.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lbl税番号名称２.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl税番号名称２.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl税番号名称２.Location = New System.Drawing.Point(712, 473)
        Me.lbl税番号名称２.Name = "lbl税番号名称２"
        Me.lbl税番号名称２.Size = New System.Drawing.Size(276, 22)
        Me.lbl税番号名称２.TabIndex = 60
        Me.lbl税番号名称２.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl税番号２
        '
        Me.lbl税番号２.BackColor = System.Drawing.Color.Transparent
        Me.lbl税番号２.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl税番号２.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl税番号２.Location = New System.Drawing.Point(516, 473)
        Me.lbl税番号２.Name = "lbl税番号２"
        Me.lbl税番号２.Size = New System.Drawing.Size(152, 22)
        Me.lbl税番号２.TabIndex = 59
        Me.lbl税番号２.Text = "税テーブルＮＯ２:"
        Me.lbl税番号２.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt税番号２
        '
        Me.txt税番号２.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt税番号２.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt税番号２.Location = New System.Drawing.Point(668, 473)
        Me.txt税番号２.Name = "txt税番号２"
        Me.txt税番号２.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.DefaultMode
        Me.txt税番号２.NnsDecimal = 0
        Me.txt税番号２.NnsDefault = "0"
        Me.txt税番号２.NnsErrValue = False
        Me.txt税番号２.NnsExitCheck = True
        Me.txt税番号２.NnsFormat = "00"
        Me.txt税番号２.NnsMaxByte = 2
        Me.txt税番号２.NnsMaxValue = New Decimal(New Integer() {99, 0, 0, 0})
        Me.txt税番号２.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txt税番号２.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.NumericMode
        Me.txt税番号２.NnsMsg = "入力は 1-99　です。"
        Me.txt税番号２.NnsNextFocus = True
        Me.txt税番号２.NnsOnlyChar = ""
        Me.txt税番号２.NnsSelAll = True
        Me.txt税番号２.Nnsﾏｲﾅｽ = False
        Me.txt税番号２.Size = New System.Drawing.Size(28, 22)
        Me.txt税番号２.TabIndex = 58
        Me.txt税番号２.Tag = "33"
        Me.txt税番号２.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lbl税番号名称３
        '
        Me.lbl税番号名称３.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lbl税番号名称３.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl税番号名称３.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl税番号名称３.Location = New System.Drawing.Point(712, 505)
        Me.lbl税番号名称３.Name = "lbl税番号名称３"
        Me.lbl税番号名称３.Size = New System.Drawing.Size(276, 22)
        Me.lbl税番号名称３.TabIndex = 63
        Me.lbl税番号名称３.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl税番号３
        '
        Me.lbl税番号３.BackColor = System.Drawing.Color.Transparent
        Me.lbl税番号３.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl税番号３.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl税番号３.Location = New System.Drawing.Point(516, 505)
        Me.lbl税番号３.Name = "lbl税番号３"
        Me.lbl税番号３.Size = New System.Drawing.Size(152, 22)
        Me.lbl税番号３.TabIndex = 62
        Me.lbl税番号３.Text = "税テーブルＮＯ３:"
        Me.lbl税番号３.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt税番号３
        '
        Me.txt税番号３.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt税番号３.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt税番号３.Location = New System.Drawing.Point(668, 505)
        Me.txt税番号３.Name = "txt税番号３"
        Me.txt税番号３.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.DefaultMode
        Me.txt税番号３.NnsDecimal = 0
        Me.txt税番号３.NnsDefault = "0"
        Me.txt税番号３.NnsErrValue = False
        Me.txt税番号３.NnsExitCheck = True
        Me.txt税番号３.NnsFormat = "00"
        Me.txt税番号３.NnsMaxByte = 2
        Me.txt税番号３.NnsMaxValue = New Decimal(New Integer() {99, 0, 0, 0})
        Me.txt税番号３.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txt税番号３.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.NumericMode
        Me.txt税番号３.NnsMsg = "入力は 1-99　です。"
        Me.txt税番号３.NnsNextFocus = True
        Me.txt税番号３.NnsOnlyChar = ""
        Me.txt税番号３.NnsSelAll = True
        Me.txt税番号３.Nnsﾏｲﾅｽ = False
        Me.txt税番号３.Size = New System.Drawing.Size(28, 22)
        Me.txt税番号３.TabIndex = 64
        Me.txt税番号３.Tag = "34"
        Me.txt税番号３.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'mFrmMT1205
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1013, 713)
        Me.ControlBox = False
        Me.Controls.Add(Me.txt税番号３)
        Me.Controls.Add(Me.lbl税番号名称３)
        Me.Controls.Add(Me.lbl税番号３)
        Me.Controls.Add(Me.lbl税番号名称２)
        Me.Controls.Add(Me.lbl税番号２)
        Me.Controls.Add(Me.txt税番号２)
        Me.Controls.Add(Me.lbl免税区分名称)
        Me.Controls.Add(Me.lbl免税区分)
        Me.Controls.Add(Me.txt免税区分)
        Me.Controls.Add(Me.lblゾーン)
        Me.Controls.Add(Me.txtゾーン)
        Me.Controls.Add(Me.lbl値引対象２コメント)
        Me.Controls.Add(Me.lbl値引対象２)
        Me.Controls.Add(Me.txt値引対象２)
        Me.Controls.Add(Me.lbl値引対象１コメント)
        Me.Controls.Add(Me.lbl値引対象１)
        Me.Controls.Add(Me.txt値引対象１)
        Me.Controls.Add(Me.lbl売上値引終了)
        Me.Controls.Add(Me.txt売上値引終了)
        Me.Controls.Add(Me.lbl売上値引開始)
        Me.Controls.Add(Me.txt売上値引開始)
        Me.Controls.Add(Me.lbl売上値引率)
        Me.Controls.Add(Me.txt売上値引率)
        Me.Controls.Add(Me.lbl税番号名称)
        Me.Controls.Add(Me.lbl税番号)
        Me.Controls.Add(Me.txt税番号)
        Me.Controls.Add(Me.lbl税区分仕入コメント)
        Me.Controls.Add(Me.lbl税区分仕入)
        Me.Controls.Add(Me.txt税区分仕入)
        Me.Controls.Add(Me.lbl税区分売上コメント)
        Me.Controls.Add(Me.lbl税区分売上)
        Me.Controls.Add(Me.txt税区分売上)
        Me.Controls.Add(Me.lbl委託仕入先名称)
        Me.Controls.Add(Me.lbl顧客ポイント名称)
        Me.Controls.Add(Me.lbl顧客ポイント)
        Me.Controls.Add(Me.txt顧客ポイント)
        Me.Controls.Add(Me.lbl顧客更新コメント)
        Me.Controls.Add(Me.lbl顧客更新)
        Me.Controls.Add(Me.txt顧客更新)
        Me.Controls.Add(Me.lbl顧客履歴コメント)
        Me.Controls.Add(Me.lbl顧客履歴)
        Me.Controls.Add(Me.txt顧客履歴)
        Me.Controls.Add(Me.lbl委託仕入先)
        Me.Controls.Add(Me.txt委託仕入先)
        Me.Controls.Add(Me.lbl消化区分コメント)
        Me.Controls.Add(Me.lbl消化区分)
        Me.Controls.Add(Me.txt消化区分)
        Me.Controls.Add(Me.lbl委託区分コメント)
        Me.Controls.Add(Me.lbl委託区分)
        Me.Controls.Add(Me.txt委託区分)
        Me.Controls.Add(Me.lbl部門原価率)
        Me.Controls.Add(Me.txt部門原価率)
        Me.Controls.Add(Me.lblマイナス部門コメント)
        Me.Controls.Add(Me.lblマイナス部門)
        Me.Controls.Add(Me.txtマイナス部門)
        Me.Controls.Add(Me.lbl在庫更新コメント)
        Me.Controls.Add(Me.lbl在庫更新)
        Me.Controls.Add(Me.txt在庫更新)
        Me.Controls.Add(Me.lbl処理区分)
        Me.Controls.Add(Me.CntHP)
        Me.Controls.Add(Me.lbl部門区分２コメント)
        Me.Controls.Add(Me.lbl部門区分１コメント)
        Me.Controls.Add(Me.lbl部門コメント)
        Me.Controls.Add(Me.lblMemo1)
        Me.Controls.Add(Me.lbl部門区分２)
        Me.Controls.Add(Me.txt部門区分２)
        Me.Controls.Add(Me.lbl部門区分１)
        Me.Controls.Add(Me.txt部門区分１)
        Me.Controls.Add(Me.lbl分類名称)
        Me.Controls.Add(Me.lbl分類)
        Me.Controls.Add(Me.txt分類)
        Me.Controls.Add(Me.lbl仮名)
        Me.Controls.Add(Me.txt仮名)
        Me.Controls.Add(Me.lbl漢字)
        Me.Controls.Add(Me.txt漢字)
        Me.Controls.Add(Me.lbl部門)
        Me.Controls.Add(Me.txt部門)
        Me.Controls.Add(Me.CntFP)
        Me.KeyPreview = True
        Me.Name = "mFrmMT1205"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = ""
        Me.Text = "MT1205部門メンテナンス"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

#End Region

End Class
