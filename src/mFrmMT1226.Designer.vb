Partial Class mFrmMT1226
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(mFrmMT1226))
        Me.lblラベル名称 = New System.Windows.Forms.Label()
        Me.CntFP = New cntFkeyPanel.cntFkeyPanel()
        Me.lblMemo1 = New System.Windows.Forms.Label()
        Me.CntHP = New cntHaedPanel.cntHeadPanel()
        Me.lbl処理区分 = New System.Windows.Forms.Label()
        Me.lblラベルコード = New System.Windows.Forms.Label()
        Me.lblラベルコードコメント = New System.Windows.Forms.Label()
        Me.lblフラグ１ = New System.Windows.Forms.Label()
        Me.lblフラグ２ = New System.Windows.Forms.Label()
        Me.lblフラグ３ = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lbl０ = New System.Windows.Forms.Label()
        Me.lbl１ = New System.Windows.Forms.Label()
        Me.lbl２ = New System.Windows.Forms.Label()
        Me.lbl３ = New System.Windows.Forms.Label()
        Me.lbl４ = New System.Windows.Forms.Label()
        Me.lbl５ = New System.Windows.Forms.Label()
        Me.lbl６ = New System.Windows.Forms.Label()
        Me.lbl７ = New System.Windows.Forms.Label()
        Me.lbl８ = New System.Windows.Forms.Label()
        Me.lbl９ = New System.Windows.Forms.Label()
        Me.lbl縦サイ = New System.Windows.Forms.Label()
        Me.lbl基準位 = New System.Windows.Forms.Label()
        Me.lbl用紙種 = New System.Windows.Forms.Label()
        Me.lblセン = New System.Windows.Forms.Label()
        Me.lblｶｯﾄ動作 = New System.Windows.Forms.Label()
        Me.lbl排出ｶｯﾄ = New System.Windows.Forms.Label()
        Me.mrsLBCNT = New GrapeCity.Win.ElTabelle.MultiRowSheet()
        Me.txt排出ｶｯﾄ = New NnsTextBox.NnsTextBox()
        Me.txtｶｯﾄ動作 = New NnsTextBox.NnsTextBox()
        Me.txtセン = New NnsTextBox.NnsTextBox()
        Me.txt用紙種 = New NnsTextBox.NnsTextBox()
        Me.txt基準位 = New NnsTextBox.NnsTextBox()
        Me.txt縦サイ = New NnsTextBox.NnsTextBox()
        Me.txt９ = New NnsTextBox.NnsTextBox()
        Me.txt８ = New NnsTextBox.NnsTextBox()
        Me.txt７ = New NnsTextBox.NnsTextBox()
        Me.txt６ = New NnsTextBox.NnsTextBox()
        Me.txt５ = New NnsTextBox.NnsTextBox()
        Me.txt４ = New NnsTextBox.NnsTextBox()
        Me.txt３ = New NnsTextBox.NnsTextBox()
        Me.txt２ = New NnsTextBox.NnsTextBox()
        Me.txt１ = New NnsTextBox.NnsTextBox()
        Me.txt０ = New NnsTextBox.NnsTextBox()
        Me.txtフラグ３ = New NnsTextBox.NnsTextBox()
        Me.txtフラグ２ = New NnsTextBox.NnsTextBox()
        Me.txtフラグ１ = New NnsTextBox.NnsTextBox()
        Me.txtラベルコード = New NnsTextBox.NnsTextBox()
        Me.txtラベル名称 = New NnsTextBox.NnsTextBox()
        CType(Me.mrsLBCNT, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblラベル名称
        '
        Me.lblラベル名称.BackColor = System.Drawing.Color.Transparent
        Me.lblラベル名称.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblラベル名称.Location = New System.Drawing.Point(11, 126)
        Me.lblラベル名称.Name = "lblラベル名称"
        Me.lblラベル名称.Size = New System.Drawing.Size(144, 22)
        Me.lblラベル名称.TabIndex = 0
        Me.lblラベル名称.Text = "ラベル名称:"
        Me.lblラベル名称.TextAlign = System.Drawing.ContentAlignment.MiddleRight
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
        'lblラベルコード
        '
        Me.lblラベルコード.BackColor = System.Drawing.Color.Transparent
        Me.lblラベルコード.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblラベルコード.Location = New System.Drawing.Point(11, 97)
        Me.lblラベルコード.Name = "lblラベルコード"
        Me.lblラベルコード.Size = New System.Drawing.Size(144, 22)
        Me.lblラベルコード.TabIndex = 56
        Me.lblラベルコード.Text = "ラベルコード*:"
        Me.lblラベルコード.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblラベルコードコメント
        '
        Me.lblラベルコードコメント.BackColor = System.Drawing.Color.Transparent
        Me.lblラベルコードコメント.ForeColor = System.Drawing.Color.Gray
        Me.lblラベルコードコメント.Location = New System.Drawing.Point(198, 98)
        Me.lblラベルコードコメント.Name = "lblラベルコードコメント"
        Me.lblラベルコードコメント.Size = New System.Drawing.Size(202, 22)
        Me.lblラベルコードコメント.TabIndex = 3
        Me.lblラベルコードコメント.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblフラグ１
        '
        Me.lblフラグ１.BackColor = System.Drawing.Color.Transparent
        Me.lblフラグ１.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblフラグ１.Location = New System.Drawing.Point(11, 163)
        Me.lblフラグ１.Name = "lblフラグ１"
        Me.lblフラグ１.Size = New System.Drawing.Size(144, 22)
        Me.lblフラグ１.TabIndex = 57
        Me.lblフラグ１.Text = "フラグ①:"
        Me.lblフラグ１.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblフラグ２
        '
        Me.lblフラグ２.BackColor = System.Drawing.Color.Transparent
        Me.lblフラグ２.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblフラグ２.Location = New System.Drawing.Point(235, 162)
        Me.lblフラグ２.Name = "lblフラグ２"
        Me.lblフラグ２.Size = New System.Drawing.Size(144, 22)
        Me.lblフラグ２.TabIndex = 6
        Me.lblフラグ２.Text = "フラグ②:"
        Me.lblフラグ２.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblフラグ３
        '
        Me.lblフラグ３.BackColor = System.Drawing.Color.Transparent
        Me.lblフラグ３.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblフラグ３.Location = New System.Drawing.Point(418, 162)
        Me.lblフラグ３.Name = "lblフラグ３"
        Me.lblフラグ３.Size = New System.Drawing.Size(144, 22)
        Me.lblフラグ３.TabIndex = 59
        Me.lblフラグ３.Text = "フラグ③:"
        Me.lblフラグ３.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.Location = New System.Drawing.Point(499, 96)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(85, 22)
        Me.Label4.TabIndex = 60
        Me.Label4.Text = "隠し符号"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label4.Visible = False
        '
        'lbl０
        '
        Me.lbl０.BackColor = System.Drawing.Color.Transparent
        Me.lbl０.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl０.Location = New System.Drawing.Point(601, 97)
        Me.lbl０.Name = "lbl０"
        Me.lbl０.Size = New System.Drawing.Size(144, 22)
        Me.lbl０.TabIndex = 61
        Me.lbl０.Text = "０:"
        Me.lbl０.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl１
        '
        Me.lbl１.BackColor = System.Drawing.Color.Transparent
        Me.lbl１.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl１.Location = New System.Drawing.Point(799, 97)
        Me.lbl１.Name = "lbl１"
        Me.lbl１.Size = New System.Drawing.Size(144, 22)
        Me.lbl１.TabIndex = 62
        Me.lbl１.Text = "１:"
        Me.lbl１.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl２
        '
        Me.lbl２.BackColor = System.Drawing.Color.Transparent
        Me.lbl２.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl２.Location = New System.Drawing.Point(601, 122)
        Me.lbl２.Name = "lbl２"
        Me.lbl２.Size = New System.Drawing.Size(144, 22)
        Me.lbl２.TabIndex = 63
        Me.lbl２.Text = "２:"
        Me.lbl２.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl３
        '
        Me.lbl３.BackColor = System.Drawing.Color.Transparent
        Me.lbl３.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl３.Location = New System.Drawing.Point(799, 122)
        Me.lbl３.Name = "lbl３"
        Me.lbl３.Size = New System.Drawing.Size(144, 22)
        Me.lbl３.TabIndex = 64
        Me.lbl３.Text = "３:"
        Me.lbl３.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl４
        '
        Me.lbl４.BackColor = System.Drawing.Color.Transparent
        Me.lbl４.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl４.Location = New System.Drawing.Point(601, 148)
        Me.lbl４.Name = "lbl４"
        Me.lbl４.Size = New System.Drawing.Size(144, 22)
        Me.lbl４.TabIndex = 65
        Me.lbl４.Text = "４:"
        Me.lbl４.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl５
        '
        Me.lbl５.BackColor = System.Drawing.Color.Transparent
        Me.lbl５.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl５.Location = New System.Drawing.Point(799, 148)
        Me.lbl５.Name = "lbl５"
        Me.lbl５.Size = New System.Drawing.Size(144, 22)
        Me.lbl５.TabIndex = 66
        Me.lbl５.Text = "５:"
        Me.lbl５.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl６
        '
        Me.lbl６.BackColor = System.Drawing.Color.Transparent
        Me.lbl６.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl６.Location = New System.Drawing.Point(601, 173)
        Me.lbl６.Name = "lbl６"
        Me.lbl６.Size = New System.Drawing.Size(144, 22)
        Me.lbl６.TabIndex = 67
        Me.lbl６.Text = "６:"
        Me.lbl６.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl７
        '
        Me.lbl７.BackColor = System.Drawing.Color.Transparent
        Me.lbl７.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl７.Location = New System.Drawing.Point(799, 173)
        Me.lbl７.Name = "lbl７"
        Me.lbl７.Size = New System.Drawing.Size(144, 22)
        Me.lbl７.TabIndex = 68
        Me.lbl７.Text = "７:"
        Me.lbl７.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl８
        '
        Me.lbl８.BackColor = System.Drawing.Color.Transparent
        Me.lbl８.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl８.Location = New System.Drawing.Point(601, 197)
        Me.lbl８.Name = "lbl８"
        Me.lbl８.Size = New System.Drawing.Size(144, 22)
        Me.lbl８.TabIndex = 69
        Me.lbl８.Text = "８:"
        Me.lbl８.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl９
        '
        Me.lbl９.BackColor = System.Drawing.Color.Transparent
        Me.lbl９.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl９.Location = New System.Drawing.Point(799, 197)
        Me.lbl９.Name = "lbl９"
        Me.lbl９.Size = New System.Drawing.Size(144, 22)
        Me.lbl９.TabIndex = 70
        Me.lbl９.Text = "９:"
        Me.lbl９.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl縦サイ
        '
        Me.lbl縦サイ.BackColor = System.Drawing.Color.Transparent
        Me.lbl縦サイ.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl縦サイ.Location = New System.Drawing.Point(11, 186)
        Me.lbl縦サイ.Name = "lbl縦サイ"
        Me.lbl縦サイ.Size = New System.Drawing.Size(144, 22)
        Me.lbl縦サイ.TabIndex = 84
        Me.lbl縦サイ.Text = "縦サイ:"
        Me.lbl縦サイ.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl基準位
        '
        Me.lbl基準位.BackColor = System.Drawing.Color.Transparent
        Me.lbl基準位.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl基準位.Location = New System.Drawing.Point(11, 210)
        Me.lbl基準位.Name = "lbl基準位"
        Me.lbl基準位.Size = New System.Drawing.Size(144, 22)
        Me.lbl基準位.TabIndex = 85
        Me.lbl基準位.Text = "基準位:"
        Me.lbl基準位.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl用紙種
        '
        Me.lbl用紙種.BackColor = System.Drawing.Color.Transparent
        Me.lbl用紙種.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl用紙種.Location = New System.Drawing.Point(235, 186)
        Me.lbl用紙種.Name = "lbl用紙種"
        Me.lbl用紙種.Size = New System.Drawing.Size(144, 22)
        Me.lbl用紙種.TabIndex = 86
        Me.lbl用紙種.Text = "用紙種:"
        Me.lbl用紙種.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblセン
        '
        Me.lblセン.BackColor = System.Drawing.Color.Transparent
        Me.lblセン.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblセン.Location = New System.Drawing.Point(235, 208)
        Me.lblセン.Name = "lblセン"
        Me.lblセン.Size = New System.Drawing.Size(144, 22)
        Me.lblセン.TabIndex = 87
        Me.lblセン.Text = "セン:"
        Me.lblセン.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblｶｯﾄ動作
        '
        Me.lblｶｯﾄ動作.BackColor = System.Drawing.Color.Transparent
        Me.lblｶｯﾄ動作.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblｶｯﾄ動作.Location = New System.Drawing.Point(418, 186)
        Me.lblｶｯﾄ動作.Name = "lblｶｯﾄ動作"
        Me.lblｶｯﾄ動作.Size = New System.Drawing.Size(144, 22)
        Me.lblｶｯﾄ動作.TabIndex = 88
        Me.lblｶｯﾄ動作.Text = "ｶｯﾄ動作:"
        Me.lblｶｯﾄ動作.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl排出ｶｯﾄ
        '
        Me.lbl排出ｶｯﾄ.BackColor = System.Drawing.Color.Transparent
        Me.lbl排出ｶｯﾄ.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl排出ｶｯﾄ.Location = New System.Drawing.Point(418, 208)
        Me.lbl排出ｶｯﾄ.Name = "lbl排出ｶｯﾄ"
        Me.lbl排出ｶｯﾄ.Size = New System.Drawing.Size(144, 22)
        Me.lbl排出ｶｯﾄ.TabIndex = 89
        Me.lbl排出ｶｯﾄ.Text = "排出ｶｯﾄ:"
        Me.lbl排出ｶｯﾄ.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'mrsLBCNT
        '
        Me.mrsLBCNT.ColumnHeaders.AllowResize = GrapeCity.Win.ElTabelle.DirectionMode.None
        Me.mrsLBCNT.Data = CType(resources.GetObject("mrsLBCNT.Data"), GrapeCity.Win.ElTabelle.TemplateData)
        Me.mrsLBCNT.ExitOnArrows = True
        Me.mrsLBCNT.Location = New System.Drawing.Point(18, 238)
        Me.mrsLBCNT.Name = "mrsLBCNT"
        Me.mrsLBCNT.RowHeaders.AllowResize = GrapeCity.Win.ElTabelle.DirectionMode.None
        Me.mrsLBCNT.Size = New System.Drawing.Size(983, 351)
        Me.mrsLBCNT.TabIndex = 96
        Me.mrsLBCNT.Text = "MultiRowSheet1"
        '
        'txt排出ｶｯﾄ
        '
        Me.txt排出ｶｯﾄ.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.txt排出ｶｯﾄ.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt排出ｶｯﾄ.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txt排出ｶｯﾄ.Location = New System.Drawing.Point(568, 210)
        Me.txt排出ｶｯﾄ.MaxLength = 1
        Me.txt排出ｶｯﾄ.Name = "txt排出ｶｯﾄ"
        Me.txt排出ｶｯﾄ.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.en_CHAR_MODE_HANKAKU
        Me.txt排出ｶｯﾄ.NnsDecimal = 0
        Me.txt排出ｶｯﾄ.NnsDefault = ""
        Me.txt排出ｶｯﾄ.NnsErrValue = False
        Me.txt排出ｶｯﾄ.NnsExitCheck = True
        Me.txt排出ｶｯﾄ.NnsFormat = ""
        Me.txt排出ｶｯﾄ.NnsMaxByte = 1
        Me.txt排出ｶｯﾄ.NnsMaxValue = New Decimal(New Integer() {9, 0, 0, 0})
        Me.txt排出ｶｯﾄ.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txt排出ｶｯﾄ.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.en_TEXT_MODE
        Me.txt排出ｶｯﾄ.NnsMsg = "入力は 0-9 です。"
        Me.txt排出ｶｯﾄ.NnsNextFocus = True
        Me.txt排出ｶｯﾄ.NnsOnlyChar = ""
        Me.txt排出ｶｯﾄ.NnsSelAll = True
        Me.txt排出ｶｯﾄ.Nnsﾏｲﾅｽ = False
        Me.txt排出ｶｯﾄ.Size = New System.Drawing.Size(27, 22)
        Me.txt排出ｶｯﾄ.TabIndex = 22
        Me.txt排出ｶｯﾄ.Tag = "22"
        Me.txt排出ｶｯﾄ.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtｶｯﾄ動作
        '
        Me.txtｶｯﾄ動作.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.txtｶｯﾄ動作.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtｶｯﾄ動作.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtｶｯﾄ動作.Location = New System.Drawing.Point(568, 186)
        Me.txtｶｯﾄ動作.MaxLength = 1
        Me.txtｶｯﾄ動作.Name = "txtｶｯﾄ動作"
        Me.txtｶｯﾄ動作.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.en_CHAR_MODE_HANKAKU
        Me.txtｶｯﾄ動作.NnsDecimal = 0
        Me.txtｶｯﾄ動作.NnsDefault = ""
        Me.txtｶｯﾄ動作.NnsErrValue = False
        Me.txtｶｯﾄ動作.NnsExitCheck = True
        Me.txtｶｯﾄ動作.NnsFormat = ""
        Me.txtｶｯﾄ動作.NnsMaxByte = 1
        Me.txtｶｯﾄ動作.NnsMaxValue = New Decimal(New Integer() {9, 0, 0, 0})
        Me.txtｶｯﾄ動作.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtｶｯﾄ動作.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.en_TEXT_MODE
        Me.txtｶｯﾄ動作.NnsMsg = "入力は 0-9 です。"
        Me.txtｶｯﾄ動作.NnsNextFocus = True
        Me.txtｶｯﾄ動作.NnsOnlyChar = ""
        Me.txtｶｯﾄ動作.NnsSelAll = True
        Me.txtｶｯﾄ動作.Nnsﾏｲﾅｽ = False
        Me.txtｶｯﾄ動作.Size = New System.Drawing.Size(27, 22)
        Me.txtｶｯﾄ動作.TabIndex = 21
        Me.txtｶｯﾄ動作.Tag = "21"
        Me.txtｶｯﾄ動作.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtセン
        '
        Me.txtセン.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.txtセン.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtセン.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtセン.Location = New System.Drawing.Point(385, 210)
        Me.txtセン.MaxLength = 1
        Me.txtセン.Name = "txtセン"
        Me.txtセン.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.en_CHAR_MODE_HANKAKU
        Me.txtセン.NnsDecimal = 0
        Me.txtセン.NnsDefault = ""
        Me.txtセン.NnsErrValue = False
        Me.txtセン.NnsExitCheck = True
        Me.txtセン.NnsFormat = ""
        Me.txtセン.NnsMaxByte = 1
        Me.txtセン.NnsMaxValue = New Decimal(New Integer() {9, 0, 0, 0})
        Me.txtセン.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtセン.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.en_TEXT_MODE
        Me.txtセン.NnsMsg = "入力は 0-9 です。"
        Me.txtセン.NnsNextFocus = True
        Me.txtセン.NnsOnlyChar = ""
        Me.txtセン.NnsSelAll = True
        Me.txtセン.Nnsﾏｲﾅｽ = False
        Me.txtセン.Size = New System.Drawing.Size(27, 22)
        Me.txtセン.TabIndex = 20
        Me.txtセン.Tag = "20"
        Me.txtセン.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt用紙種
        '
        Me.txt用紙種.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.txt用紙種.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt用紙種.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txt用紙種.Location = New System.Drawing.Point(385, 188)
        Me.txt用紙種.MaxLength = 1
        Me.txt用紙種.Name = "txt用紙種"
        Me.txt用紙種.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.en_CHAR_MODE_HANKAKU
        Me.txt用紙種.NnsDecimal = 0
        Me.txt用紙種.NnsDefault = ""
        Me.txt用紙種.NnsErrValue = False
        Me.txt用紙種.NnsExitCheck = True
        Me.txt用紙種.NnsFormat = ""
        Me.txt用紙種.NnsMaxByte = 1
        Me.txt用紙種.NnsMaxValue = New Decimal(New Integer() {9, 0, 0, 0})
        Me.txt用紙種.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txt用紙種.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.en_TEXT_MODE
        Me.txt用紙種.NnsMsg = "入力は 1-9 です。"
        Me.txt用紙種.NnsNextFocus = True
        Me.txt用紙種.NnsOnlyChar = ""
        Me.txt用紙種.NnsSelAll = True
        Me.txt用紙種.Nnsﾏｲﾅｽ = False
        Me.txt用紙種.Size = New System.Drawing.Size(27, 22)
        Me.txt用紙種.TabIndex = 19
        Me.txt用紙種.Tag = "19"
        Me.txt用紙種.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt基準位
        '
        Me.txt基準位.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.txt基準位.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt基準位.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txt基準位.Location = New System.Drawing.Point(161, 210)
        Me.txt基準位.MaxLength = 4
        Me.txt基準位.Name = "txt基準位"
        Me.txt基準位.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.en_CHAR_MODE_HANKAKU
        Me.txt基準位.NnsDecimal = 0
        Me.txt基準位.NnsDefault = ""
        Me.txt基準位.NnsErrValue = False
        Me.txt基準位.NnsExitCheck = True
        Me.txt基準位.NnsFormat = ""
        Me.txt基準位.NnsMaxByte = 4
        Me.txt基準位.NnsMaxValue = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.txt基準位.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txt基準位.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.en_TEXT_MODE
        Me.txt基準位.NnsMsg = "入力は 0-9999 です。"
        Me.txt基準位.NnsNextFocus = True
        Me.txt基準位.NnsOnlyChar = ""
        Me.txt基準位.NnsSelAll = True
        Me.txt基準位.Nnsﾏｲﾅｽ = False
        Me.txt基準位.Size = New System.Drawing.Size(42, 22)
        Me.txt基準位.TabIndex = 18
        Me.txt基準位.Tag = "18"
        Me.txt基準位.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt縦サイ
        '
        Me.txt縦サイ.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.txt縦サイ.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt縦サイ.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txt縦サイ.Location = New System.Drawing.Point(161, 187)
        Me.txt縦サイ.MaxLength = 3
        Me.txt縦サイ.Name = "txt縦サイ"
        Me.txt縦サイ.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.en_CHAR_MODE_HANKAKU
        Me.txt縦サイ.NnsDecimal = 0
        Me.txt縦サイ.NnsDefault = ""
        Me.txt縦サイ.NnsErrValue = False
        Me.txt縦サイ.NnsExitCheck = True
        Me.txt縦サイ.NnsFormat = ""
        Me.txt縦サイ.NnsMaxByte = 3
        Me.txt縦サイ.NnsMaxValue = New Decimal(New Integer() {999, 0, 0, 0})
        Me.txt縦サイ.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txt縦サイ.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.en_TEXT_MODE
        Me.txt縦サイ.NnsMsg = "入力は 0-999 です。"
        Me.txt縦サイ.NnsNextFocus = True
        Me.txt縦サイ.NnsOnlyChar = ""
        Me.txt縦サイ.NnsSelAll = True
        Me.txt縦サイ.Nnsﾏｲﾅｽ = False
        Me.txt縦サイ.Size = New System.Drawing.Size(38, 22)
        Me.txt縦サイ.TabIndex = 17
        Me.txt縦サイ.Tag = "17"
        Me.txt縦サイ.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt９
        '
        Me.txt９.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt９.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt９.Location = New System.Drawing.Point(949, 198)
        Me.txt９.MaxLength = 1
        Me.txt９.Name = "txt９"
        Me.txt９.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.en_CHAR_MODE_HANKAKU
        Me.txt９.NnsDecimal = 0
        Me.txt９.NnsDefault = ""
        Me.txt９.NnsErrValue = False
        Me.txt９.NnsExitCheck = True
        Me.txt９.NnsFormat = ""
        Me.txt９.NnsMaxByte = 1
        Me.txt９.NnsMaxValue = New Decimal(New Integer() {9, 0, 0, 0})
        Me.txt９.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txt９.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.en_HIRAGANA
        Me.txt９.NnsMsg = ""
        Me.txt９.NnsNextFocus = True
        Me.txt９.NnsOnlyChar = ""
        Me.txt９.NnsSelAll = True
        Me.txt９.Nnsﾏｲﾅｽ = False
        Me.txt９.Size = New System.Drawing.Size(24, 22)
        Me.txt９.TabIndex = 16
        Me.txt９.Tag = "16"
        '
        'txt８
        '
        Me.txt８.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt８.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt８.Location = New System.Drawing.Point(751, 198)
        Me.txt８.MaxLength = 1
        Me.txt８.Name = "txt８"
        Me.txt８.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.en_CHAR_MODE_HANKAKU
        Me.txt８.NnsDecimal = 0
        Me.txt８.NnsDefault = ""
        Me.txt８.NnsErrValue = False
        Me.txt８.NnsExitCheck = True
        Me.txt８.NnsFormat = ""
        Me.txt８.NnsMaxByte = 1
        Me.txt８.NnsMaxValue = New Decimal(New Integer() {9, 0, 0, 0})
        Me.txt８.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txt８.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.en_NORMAL_MODE
        Me.txt８.NnsMsg = ""
        Me.txt８.NnsNextFocus = True
        Me.txt８.NnsOnlyChar = ""
        Me.txt８.NnsSelAll = True
        Me.txt８.Nnsﾏｲﾅｽ = False
        Me.txt８.Size = New System.Drawing.Size(24, 22)
        Me.txt８.TabIndex = 15
        Me.txt８.Tag = "15"
        '
        'txt７
        '
        Me.txt７.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt７.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt７.Location = New System.Drawing.Point(949, 173)
        Me.txt７.MaxLength = 1
        Me.txt７.Name = "txt７"
        Me.txt７.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.en_CHAR_MODE_HANKAKU
        Me.txt７.NnsDecimal = 0
        Me.txt７.NnsDefault = ""
        Me.txt７.NnsErrValue = False
        Me.txt７.NnsExitCheck = True
        Me.txt７.NnsFormat = ""
        Me.txt７.NnsMaxByte = 1
        Me.txt７.NnsMaxValue = New Decimal(New Integer() {9, 0, 0, 0})
        Me.txt７.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txt７.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.en_HIRAGANA
        Me.txt７.NnsMsg = ""
        Me.txt７.NnsNextFocus = True
        Me.txt７.NnsOnlyChar = ""
        Me.txt７.NnsSelAll = True
        Me.txt７.Nnsﾏｲﾅｽ = False
        Me.txt７.Size = New System.Drawing.Size(24, 22)
        Me.txt７.TabIndex = 14
        Me.txt７.Tag = "14"
        '
        'txt６
        '
        Me.txt６.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt６.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt６.Location = New System.Drawing.Point(751, 173)
        Me.txt６.MaxLength = 1
        Me.txt６.Name = "txt６"
        Me.txt６.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.en_CHAR_MODE_HANKAKU
        Me.txt６.NnsDecimal = 0
        Me.txt６.NnsDefault = ""
        Me.txt６.NnsErrValue = False
        Me.txt６.NnsExitCheck = True
        Me.txt６.NnsFormat = ""
        Me.txt６.NnsMaxByte = 1
        Me.txt６.NnsMaxValue = New Decimal(New Integer() {9, 0, 0, 0})
        Me.txt６.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txt６.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.en_HIRAGANA
        Me.txt６.NnsMsg = ""
        Me.txt６.NnsNextFocus = True
        Me.txt６.NnsOnlyChar = ""
        Me.txt６.NnsSelAll = True
        Me.txt６.Nnsﾏｲﾅｽ = False
        Me.txt６.Size = New System.Drawing.Size(24, 22)
        Me.txt６.TabIndex = 13
        Me.txt６.Tag = "13"
        '
        'txt５
        '
        Me.txt５.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt５.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt５.Location = New System.Drawing.Point(949, 148)
        Me.txt５.MaxLength = 1
        Me.txt５.Name = "txt５"
        Me.txt５.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.en_CHAR_MODE_HANKAKU
        Me.txt５.NnsDecimal = 0
        Me.txt５.NnsDefault = ""
        Me.txt５.NnsErrValue = False
        Me.txt５.NnsExitCheck = True
        Me.txt５.NnsFormat = ""
        Me.txt５.NnsMaxByte = 1
        Me.txt５.NnsMaxValue = New Decimal(New Integer() {9, 0, 0, 0})
        Me.txt５.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txt５.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.en_HIRAGANA
        Me.txt５.NnsMsg = ""
        Me.txt５.NnsNextFocus = True
        Me.txt５.NnsOnlyChar = ""
        Me.txt５.NnsSelAll = True
        Me.txt５.Nnsﾏｲﾅｽ = False
        Me.txt５.Size = New System.Drawing.Size(24, 22)
        Me.txt５.TabIndex = 12
        Me.txt５.Tag = "12"
        '
        'txt４
        '
        Me.txt４.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt４.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt４.Location = New System.Drawing.Point(751, 148)
        Me.txt４.MaxLength = 1
        Me.txt４.Name = "txt４"
        Me.txt４.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.en_CHAR_MODE_HANKAKU
        Me.txt４.NnsDecimal = 0
        Me.txt４.NnsDefault = ""
        Me.txt４.NnsErrValue = False
        Me.txt４.NnsExitCheck = True
        Me.txt４.NnsFormat = ""
        Me.txt４.NnsMaxByte = 1
        Me.txt４.NnsMaxValue = New Decimal(New Integer() {9, 0, 0, 0})
        Me.txt４.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txt４.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.en_HIRAGANA
        Me.txt４.NnsMsg = ""
        Me.txt４.NnsNextFocus = True
        Me.txt４.NnsOnlyChar = ""
        Me.txt４.NnsSelAll = True
        Me.txt４.Nnsﾏｲﾅｽ = False
        Me.txt４.Size = New System.Drawing.Size(24, 22)
        Me.txt４.TabIndex = 11
        Me.txt４.Tag = "11"
        '
        'txt３
        '
        Me.txt３.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt３.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt３.Location = New System.Drawing.Point(949, 123)
        Me.txt３.MaxLength = 1
        Me.txt３.Name = "txt３"
        Me.txt３.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.en_CHAR_MODE_HANKAKU
        Me.txt３.NnsDecimal = 0
        Me.txt３.NnsDefault = ""
        Me.txt３.NnsErrValue = False
        Me.txt３.NnsExitCheck = True
        Me.txt３.NnsFormat = ""
        Me.txt３.NnsMaxByte = 1
        Me.txt３.NnsMaxValue = New Decimal(New Integer() {9, 0, 0, 0})
        Me.txt３.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txt３.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.en_HIRAGANA
        Me.txt３.NnsMsg = ""
        Me.txt３.NnsNextFocus = True
        Me.txt３.NnsOnlyChar = ""
        Me.txt３.NnsSelAll = True
        Me.txt３.Nnsﾏｲﾅｽ = False
        Me.txt３.Size = New System.Drawing.Size(24, 22)
        Me.txt３.TabIndex = 10
        Me.txt３.Tag = "10"
        '
        'txt２
        '
        Me.txt２.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt２.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt２.Location = New System.Drawing.Point(751, 123)
        Me.txt２.MaxLength = 1
        Me.txt２.Name = "txt２"
        Me.txt２.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.en_CHAR_MODE_HANKAKU
        Me.txt２.NnsDecimal = 0
        Me.txt２.NnsDefault = ""
        Me.txt２.NnsErrValue = False
        Me.txt２.NnsExitCheck = True
        Me.txt２.NnsFormat = ""
        Me.txt２.NnsMaxByte = 1
        Me.txt２.NnsMaxValue = New Decimal(New Integer() {9, 0, 0, 0})
        Me.txt２.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txt２.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.en_HIRAGANA
        Me.txt２.NnsMsg = ""
        Me.txt２.NnsNextFocus = True
        Me.txt２.NnsOnlyChar = ""
        Me.txt２.NnsSelAll = True
        Me.txt２.Nnsﾏｲﾅｽ = False
        Me.txt２.Size = New System.Drawing.Size(24, 22)
        Me.txt２.TabIndex = 9
        Me.txt２.Tag = "9"
        '
        'txt１
        '
        Me.txt１.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt１.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt１.Location = New System.Drawing.Point(949, 98)
        Me.txt１.MaxLength = 1
        Me.txt１.Name = "txt１"
        Me.txt１.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.en_CHAR_MODE_HANKAKU
        Me.txt１.NnsDecimal = 0
        Me.txt１.NnsDefault = ""
        Me.txt１.NnsErrValue = False
        Me.txt１.NnsExitCheck = True
        Me.txt１.NnsFormat = ""
        Me.txt１.NnsMaxByte = 1
        Me.txt１.NnsMaxValue = New Decimal(New Integer() {9, 0, 0, 0})
        Me.txt１.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txt１.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.en_HIRAGANA
        Me.txt１.NnsMsg = ""
        Me.txt１.NnsNextFocus = True
        Me.txt１.NnsOnlyChar = ""
        Me.txt１.NnsSelAll = True
        Me.txt１.Nnsﾏｲﾅｽ = False
        Me.txt１.Size = New System.Drawing.Size(24, 22)
        Me.txt１.TabIndex = 8
        Me.txt１.Tag = "8"
        '
        'txt０
        '
        Me.txt０.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt０.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt０.Location = New System.Drawing.Point(751, 98)
        Me.txt０.MaxLength = 1
        Me.txt０.Name = "txt０"
        Me.txt０.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.en_CHAR_MODE_HANKAKU
        Me.txt０.NnsDecimal = 0
        Me.txt０.NnsDefault = ""
        Me.txt０.NnsErrValue = False
        Me.txt０.NnsExitCheck = True
        Me.txt０.NnsFormat = ""
        Me.txt０.NnsMaxByte = 1
        Me.txt０.NnsMaxValue = New Decimal(New Integer() {9, 0, 0, 0})
        Me.txt０.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txt０.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.en_NORMAL_MODE
        Me.txt０.NnsMsg = ""
        Me.txt０.NnsNextFocus = True
        Me.txt０.NnsOnlyChar = ""
        Me.txt０.NnsSelAll = True
        Me.txt０.Nnsﾏｲﾅｽ = False
        Me.txt０.Size = New System.Drawing.Size(24, 22)
        Me.txt０.TabIndex = 7
        Me.txt０.Tag = "7"
        '
        'txtフラグ３
        '
        Me.txtフラグ３.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.txtフラグ３.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtフラグ３.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtフラグ３.Location = New System.Drawing.Point(568, 161)
        Me.txtフラグ３.MaxLength = 2
        Me.txtフラグ３.Name = "txtフラグ３"
        Me.txtフラグ３.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.en_CHAR_MODE_HANKAKU
        Me.txtフラグ３.NnsDecimal = 0
        Me.txtフラグ３.NnsDefault = ""
        Me.txtフラグ３.NnsErrValue = False
        Me.txtフラグ３.NnsExitCheck = True
        Me.txtフラグ３.NnsFormat = ""
        Me.txtフラグ３.NnsMaxByte = 2
        Me.txtフラグ３.NnsMaxValue = New Decimal(New Integer() {99, 0, 0, 0})
        Me.txtフラグ３.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtフラグ３.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.en_TEXT_MODE
        Me.txtフラグ３.NnsMsg = "入力は 1-99 です。"
        Me.txtフラグ３.NnsNextFocus = True
        Me.txtフラグ３.NnsOnlyChar = ""
        Me.txtフラグ３.NnsSelAll = True
        Me.txtフラグ３.Nnsﾏｲﾅｽ = False
        Me.txtフラグ３.Size = New System.Drawing.Size(27, 22)
        Me.txtフラグ３.TabIndex = 6
        Me.txtフラグ３.Tag = "6"
        Me.txtフラグ３.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtフラグ２
        '
        Me.txtフラグ２.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.txtフラグ２.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtフラグ２.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtフラグ２.Location = New System.Drawing.Point(385, 163)
        Me.txtフラグ２.MaxLength = 2
        Me.txtフラグ２.Name = "txtフラグ２"
        Me.txtフラグ２.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.en_CHAR_MODE_HANKAKU
        Me.txtフラグ２.NnsDecimal = 0
        Me.txtフラグ２.NnsDefault = ""
        Me.txtフラグ２.NnsErrValue = False
        Me.txtフラグ２.NnsExitCheck = True
        Me.txtフラグ２.NnsFormat = ""
        Me.txtフラグ２.NnsMaxByte = 2
        Me.txtフラグ２.NnsMaxValue = New Decimal(New Integer() {99, 0, 0, 0})
        Me.txtフラグ２.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtフラグ２.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.en_TEXT_MODE
        Me.txtフラグ２.NnsMsg = "入力は 1-99 です。"
        Me.txtフラグ２.NnsNextFocus = True
        Me.txtフラグ２.NnsOnlyChar = ""
        Me.txtフラグ２.NnsSelAll = True
        Me.txtフラグ２.Nnsﾏｲﾅｽ = False
        Me.txtフラグ２.Size = New System.Drawing.Size(27, 22)
        Me.txtフラグ２.TabIndex = 5
        Me.txtフラグ２.Tag = "5"
        Me.txtフラグ２.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtフラグ１
        '
        Me.txtフラグ１.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.txtフラグ１.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtフラグ１.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtフラグ１.Location = New System.Drawing.Point(161, 163)
        Me.txtフラグ１.MaxLength = 2
        Me.txtフラグ１.Name = "txtフラグ１"
        Me.txtフラグ１.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.en_CHAR_MODE_HANKAKU
        Me.txtフラグ１.NnsDecimal = 0
        Me.txtフラグ１.NnsDefault = ""
        Me.txtフラグ１.NnsErrValue = False
        Me.txtフラグ１.NnsExitCheck = True
        Me.txtフラグ１.NnsFormat = ""
        Me.txtフラグ１.NnsMaxByte = 2
        Me.txtフラグ１.NnsMaxValue = New Decimal(New Integer() {99, 0, 0, 0})
        Me.txtフラグ１.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtフラグ１.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.en_TEXT_MODE
        Me.txtフラグ１.NnsMsg = "入力は 1-99 です。"
        Me.txtフラグ１.NnsNextFocus = True
        Me.txtフラグ１.NnsOnlyChar = ""
        Me.txtフラグ１.NnsSelAll = True
        Me.txtフラグ１.Nnsﾏｲﾅｽ = False
        Me.txtフラグ１.Size = New System.Drawing.Size(27, 22)
        Me.txtフラグ１.TabIndex = 4
        Me.txtフラグ１.Tag = "4"
        Me.txtフラグ１.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtラベルコード
        '
        Me.txtラベルコード.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.txtラベルコード.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtラベルコード.HideSelection = False
        Me.txtラベルコード.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtラベルコード.Location = New System.Drawing.Point(161, 98)
        Me.txtラベルコード.MaxLength = 2
        Me.txtラベルコード.Name = "txtラベルコード"
        Me.txtラベルコード.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.en_CHAR_MODE_HANKAKU
        Me.txtラベルコード.NnsDecimal = 0
        Me.txtラベルコード.NnsDefault = ""
        Me.txtラベルコード.NnsErrValue = False
        Me.txtラベルコード.NnsExitCheck = True
        Me.txtラベルコード.NnsFormat = ""
        Me.txtラベルコード.NnsMaxByte = 2
        Me.txtラベルコード.NnsMaxValue = New Decimal(New Integer() {99, 0, 0, 0})
        Me.txtラベルコード.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtラベルコード.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.en_TEXT_MODE
        Me.txtラベルコード.NnsMsg = "入力は 1-99 です。"
        Me.txtラベルコード.NnsNextFocus = True
        Me.txtラベルコード.NnsOnlyChar = ""
        Me.txtラベルコード.NnsSelAll = True
        Me.txtラベルコード.Nnsﾏｲﾅｽ = False
        Me.txtラベルコード.Size = New System.Drawing.Size(27, 22)
        Me.txtラベルコード.TabIndex = 2
        Me.txtラベルコード.Tag = "2"
        Me.txtラベルコード.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtラベル名称
        '
        Me.txtラベル名称.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtラベル名称.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtラベル名称.Location = New System.Drawing.Point(161, 126)
        Me.txtラベル名称.MaxLength = 20
        Me.txtラベル名称.Name = "txtラベル名称"
        Me.txtラベル名称.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.en_CHAR_MODE_HANKAKU
        Me.txtラベル名称.NnsDecimal = 0
        Me.txtラベル名称.NnsDefault = ""
        Me.txtラベル名称.NnsErrValue = False
        Me.txtラベル名称.NnsExitCheck = True
        Me.txtラベル名称.NnsFormat = ""
        Me.txtラベル名称.NnsMaxByte = 20
        Me.txtラベル名称.NnsMaxValue = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.txtラベル名称.NnsMinValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtラベル名称.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.en_KANJI_1BYTE_MODE
        Me.txtラベル名称.NnsMsg = ""
        Me.txtラベル名称.NnsNextFocus = True
        Me.txtラベル名称.NnsOnlyChar = ""
        Me.txtラベル名称.NnsSelAll = True
        Me.txtラベル名称.Nnsﾏｲﾅｽ = False
        Me.txtラベル名称.Size = New System.Drawing.Size(173, 22)
        Me.txtラベル名称.TabIndex = 3
        Me.txtラベル名称.Tag = "3"
        '
        'mFrmMT1226
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1013, 713)
        Me.ControlBox = False
        Me.Controls.Add(Me.mrsLBCNT)
        Me.Controls.Add(Me.txt排出ｶｯﾄ)
        Me.Controls.Add(Me.txtｶｯﾄ動作)
        Me.Controls.Add(Me.txtセン)
        Me.Controls.Add(Me.txt用紙種)
        Me.Controls.Add(Me.txt基準位)
        Me.Controls.Add(Me.txt縦サイ)
        Me.Controls.Add(Me.lbl排出ｶｯﾄ)
        Me.Controls.Add(Me.lblｶｯﾄ動作)
        Me.Controls.Add(Me.lblセン)
        Me.Controls.Add(Me.lbl用紙種)
        Me.Controls.Add(Me.lbl基準位)
        Me.Controls.Add(Me.lbl縦サイ)
        Me.Controls.Add(Me.txt９)
        Me.Controls.Add(Me.txt８)
        Me.Controls.Add(Me.txt７)
        Me.Controls.Add(Me.txt６)
        Me.Controls.Add(Me.txt５)
        Me.Controls.Add(Me.txt４)
        Me.Controls.Add(Me.txt３)
        Me.Controls.Add(Me.txt２)
        Me.Controls.Add(Me.txt１)
        Me.Controls.Add(Me.txt０)
        Me.Controls.Add(Me.txtフラグ３)
        Me.Controls.Add(Me.txtフラグ２)
        Me.Controls.Add(Me.txtフラグ１)
        Me.Controls.Add(Me.lbl９)
        Me.Controls.Add(Me.lbl８)
        Me.Controls.Add(Me.lbl７)
        Me.Controls.Add(Me.lbl６)
        Me.Controls.Add(Me.lbl５)
        Me.Controls.Add(Me.lbl４)
        Me.Controls.Add(Me.lbl３)
        Me.Controls.Add(Me.lbl２)
        Me.Controls.Add(Me.lbl１)
        Me.Controls.Add(Me.lbl０)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.lblフラグ３)
        Me.Controls.Add(Me.lblフラグ２)
        Me.Controls.Add(Me.lblフラグ１)
        Me.Controls.Add(Me.lblラベルコード)
        Me.Controls.Add(Me.txtラベルコード)
        Me.Controls.Add(Me.lbl処理区分)
        Me.Controls.Add(Me.CntHP)
        Me.Controls.Add(Me.lblラベルコードコメント)
        Me.Controls.Add(Me.lblMemo1)
        Me.Controls.Add(Me.lblラベル名称)
        Me.Controls.Add(Me.txtラベル名称)
        Me.Controls.Add(Me.CntFP)
        Me.KeyPreview = True
        Me.Name = "mFrmMT1226"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "2"
        Me.Text = "MT1226ラベルコントロールメンテナンス"
        CType(Me.mrsLBCNT, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
