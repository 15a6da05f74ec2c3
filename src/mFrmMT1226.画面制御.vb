' Prepares the label control master maintenance form when it is first shown. The WithEvents input
' boxes are placed into fixed slots of the shared cntTextBox array and all given the same Leave
' and GotFocus handlers. The header and function-key bar are filled and drawn, and the enabled
' flags are copied into Fkey. The form then starts in free mode, reads the screen definition,
' initializes the screen and loops until an operator is set. The mrsLBCNT grid's editing behaviour
' is configured last.
Imports System.Data.OracleClient

Partial Public Class mFrmMT1226
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' These boxes are not handled directly here; the Shown handler puts them into cntTextBox slots
    ''' 2 through 22.
    ''' </summary>
    Private WithEvents txtラベル名称 As NnsTextBox.NnsTextBox
    Private WithEvents txtラベルコード As NnsTextBox.NnsTextBox
    Private WithEvents txtフラグ１ As NnsTextBox.NnsTextBox
    Private WithEvents txtフラグ２ As NnsTextBox.NnsTextBox
    Private WithEvents txtフラグ３ As NnsTextBox.NnsTextBox
    Private WithEvents txt０ As NnsTextBox.NnsTextBox
    Private WithEvents txt１ As NnsTextBox.NnsTextBox
    Private WithEvents txt２ As NnsTextBox.NnsTextBox
    Private WithEvents txt３ As NnsTextBox.NnsTextBox
    Private WithEvents txt４ As NnsTextBox.NnsTextBox
    Private WithEvents txt９ As NnsTextBox.NnsTextBox
    Private WithEvents txt８ As NnsTextBox.NnsTextBox
    Private WithEvents txt７ As NnsTextBox.NnsTextBox
    Private WithEvents txt６ As NnsTextBox.NnsTextBox
    Private WithEvents txt５ As NnsTextBox.NnsTextBox
    Private WithEvents txt縦サイ As NnsTextBox.NnsTextBox
    Private WithEvents txt基準位 As NnsTextBox.NnsTextBox
    Private WithEvents txt用紙種 As NnsTextBox.NnsTextBox
    Private WithEvents txtセン As NnsTextBox.NnsTextBox
    Private WithEvents txtｶｯﾄ動作 As NnsTextBox.NnsTextBox
    Private WithEvents txt排出ｶｯﾄ As NnsTextBox.NnsTextBox

#Region "画面制御"
    ''' <summary>
    ''' Order matters here: slots are filled before handlers are attached, and keys are configured
    ''' before Fkey is copied and the bar is drawn. The mode is set before the mode-dependent screen
    ''' setup runs.
    ''' </summary>
    Private Sub FrmMT1226_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Dim intIdx As Integer

        'テキストボックスの初期化
        cntTextBox(2) = txtラベルコード
        ' The loop below walks indexes 2 through mintMax_項目, so every slot in that range needs a
        ' box assigned here; slots 0 and 1 are left untouched.
        cntTextBox(3) = txtラベル名称

        cntTextBox(4) = txtフラグ１
        cntTextBox(5) = txtフラグ２
        cntTextBox(6) = txtフラグ３

        ' The fields are declared from 9 down to 5, but they are stored in digit order: txt０ goes
        ' to slot 7 and txt９ to slot 16.
        cntTextBox(7) = txt０
        cntTextBox(8) = txt１
        cntTextBox(9) = txt２
        cntTextBox(10) = txt３
        cntTextBox(11) = txt４
        cntTextBox(12) = txt５
        cntTextBox(13) = txt６
        cntTextBox(14) = txt７
        cntTextBox(15) = txt８
        cntTextBox(16) = txt９

        cntTextBox(17) = txt縦サイ
        cntTextBox(18) = txt基準位
        cntTextBox(19) = txt用紙種
        cntTextBox(20) = txtセン
        cntTextBox(21) = txtｶｯﾄ動作
        cntTextBox(22) = txt排出ｶｯﾄ

        ' All boxes share one Leave routine and one GotFocus routine, so those routines serve
        ' every slot from 2 to mintMax_項目.
        For intIdx = 2 To mintMax_項目
            AddHandler cntTextBox(intIdx).Leave, AddressOf subTextBox_Leave
            AddHandler cntTextBox(intIdx).GotFocus, AddressOf subTextBox_GotFocus
        Next

        'ﾍｯﾀﾞｰ表示の初期表示
        Call CntHP.mcntHP_Init()
        ' Both parts are initialized before their name and key arrays are filled, so later values
        ' are not overwritten.
        Call CntFP.mcntFP_Init()

        ' Slots 0 to 2 hold the title, name and version, and slots 3 to 8 are label/value pairs
        ' for store, terminal and operator.
        CntHP.mcntHP_NAME(0) = "ﾗﾍﾞﾙｺﾝﾄﾛｰﾙﾏｽﾀｰ" & " ﾒﾝﾃﾅﾝｽ"
        CntHP.mcntHP_NAME(1) = gstrName
        CntHP.mcntHP_NAME(2) = gstrVER
        CntHP.mcntHP_NAME(3) = "店舗番号:"
        CntHP.mcntHP_NAME(4) = CStr(gintIni店舗)
        CntHP.mcntHP_NAME(5) = "端末番号:"
        CntHP.mcntHP_NAME(6) = CStr(gintIni端末)
        CntHP.mcntHP_NAME(7) = "担当者:"
        CntHP.mcntHP_NAME(8) = CStr(glngIni担当者)
        CntHP.mcntHP_Disp()

        ' For each key the code sets an enabled flag, a key label, a caption, a back colour and a
        ' fore colour. F中止, F検索 and F実行 start disabled.
        CntFP.mcntFPintF_FUNC(0) = True
        CntFP.mcntFPintF_FUNC(F終了) = True
        CntFP.mcntFPstrL_NAME(F終了) = "F1"
        CntFP.mcntFPstrB_NAME(F終了) = "終了"
        CntFP.mcntFPcolBColor(F終了) = Color.LightCoral
        CntFP.mcntFPcolFColor(F終了) = Color.Black

        CntFP.mcntFPintF_FUNC(F中止) = False
        CntFP.mcntFPstrL_NAME(F中止) = "F3"
        CntFP.mcntFPstrB_NAME(F中止) = "中止"
        CntFP.mcntFPcolBColor(F中止) = Color.LightPink
        CntFP.mcntFPcolFColor(F中止) = Color.Red

        CntFP.mcntFPintF_FUNC(Fフリー) = True
        CntFP.mcntFPstrL_NAME(Fフリー) = "F5"
        CntFP.mcntFPstrB_NAME(Fフリー) = "フリー"
        CntFP.mcntFPcolBColor(Fフリー) = gcolBフリー
        CntFP.mcntFPcolFColor(Fフリー) = gcolFフリー

        CntFP.mcntFPintF_FUNC(F新規) = True
        CntFP.mcntFPstrL_NAME(F新規) = "F6"
        CntFP.mcntFPstrB_NAME(F新規) = "新規"
        CntFP.mcntFPcolBColor(F新規) = gcolB新規
        CntFP.mcntFPcolFColor(F新規) = gcolF新規

        CntFP.mcntFPintF_FUNC(F変更) = True
        CntFP.mcntFPstrL_NAME(F変更) = "F7"
        CntFP.mcntFPstrB_NAME(F変更) = "変更"
        CntFP.mcntFPcolBColor(F変更) = gcolB変更
        CntFP.mcntFPcolFColor(F変更) = gcolF変更

        CntFP.mcntFPintF_FUNC(F削除) = True
        CntFP.mcntFPstrL_NAME(F削除) = "F8"
        CntFP.mcntFPstrB_NAME(F削除) = "削除"
        CntFP.mcntFPcolBColor(F削除) = gcolB削除
        CntFP.mcntFPcolFColor(F削除) = gcolF削除

        CntFP.mcntFPintF_FUNC(F出力) = True
        CntFP.mcntFPstrL_NAME(F出力) = "F9"
        CntFP.mcntFPstrB_NAME(F出力) = "出力"
        CntFP.mcntFPcolBColor(F出力) = gcolB印字
        CntFP.mcntFPcolFColor(F出力) = gcolF印字

        CntFP.mcntFPintF_FUNC(Fヘルプ) = True
        CntFP.mcntFPstrL_NAME(Fヘルプ) = "F10"
        CntFP.mcntFPstrB_NAME(Fヘルプ) = "ヘルプ"
        CntFP.mcntFPcolBColor(Fヘルプ) = Color.LightGray
        CntFP.mcntFPcolFColor(Fヘルプ) = Color.Black

        CntFP.mcntFPintF_FUNC(F検索) = False
        CntFP.mcntFPstrL_NAME(F検索) = "F11"
        CntFP.mcntFPstrB_NAME(F検索) = "検索"
        CntFP.mcntFPcolBColor(F検索) = Color.LightGray
        CntFP.mcntFPcolFColor(F検索) = Color.Black

        CntFP.mcntFPintF_FUNC(F実行) = False
        CntFP.mcntFPstrL_NAME(F実行) = "F12"
        CntFP.mcntFPstrB_NAME(F実行) = "実行"
        CntFP.mcntFPcolBColor(F実行) = Color.WhiteSmoke
        CntFP.mcntFPcolFColor(F実行) = Color.DarkGreen

        ' F担当 and F設定 reuse the labels F1 and F5, each with a trailing space.
        CntFP.mcntFPintF_FUNC(F担当) = True
        CntFP.mcntFPstrL_NAME(F担当) = "F1 "
        CntFP.mcntFPstrB_NAME(F担当) = "担当者"
        CntFP.mcntFPcolBColor(F担当) = Color.LightGray
        CntFP.mcntFPcolFColor(F担当) = Color.Black

        CntFP.mcntFPintF_FUNC(F設定) = True
        CntFP.mcntFPstrL_NAME(F設定) = "F5 "
        CntFP.mcntFPstrB_NAME(F設定) = "設定"
        CntFP.mcntFPcolBColor(F設定) = Color.LightGray
        CntFP.mcntFPcolFColor(F設定) = Color.Black

        ' Fkey mirrors the enabled flags for indexes 1 to 24 only, so the flag set at index 0 is
        ' not copied.
        For intIdx = 1 To 24
            Fkey(intIdx) = CntFP.mcntFPintF_FUNC(intIdx)
        Next

        CntFP.cntsubFP_Disp(1)
        '初期値設定
        mconCONTROL = txtラベルコード
        ' Free mode and the label code box must be set before sub処理区分画面設定 runs, because it lays
        ' out the screen for the current mode.
        mint処理区分 = フリー

        '処理区分の画面遷移
        sub処理区分画面設定()

        ' The XML screen definition is read before sub画面初期化 runs.
        subXml_画面定義_Read()          'xml定義取得

        '画面初期化
        sub画面初期化()

        mblnChk_Cancel = False

        '担当者取得処理
        subTANTO_Get(False)
        ' The operator number is padded to six digits, so 42 becomes "000042". The loop calls
        ' subTANTO_Get again while that header value parses to zero or less.
        CntHP.mcntHP_NAME(8) = Format(glngIni担当者, "000000")
        Do Until CLng(CntHP.mcntHP_NAME(8)) > 0
            subTANTO_Get(False)
        Loop
        CntHP.mcntHP_Disp()

        txtラベルコード.Focus()
        txtラベルコード.Enabled = True

        'ｴﾙﾀﾌﾞﾚ制御設定
        subエルタブレ制御()

    End Sub
    ''' <summary>
    ''' Turns off kept highlighting, sets edit type 1 and highlights the cell text when editing
    ''' starts on the mrsLBCNT grid.
    ''' </summary>
    Private Sub subエルタブレ制御()

        With mrsLBCNT
            .KeepHighlighted = False
            .EditType = CType(1, GrapeCity.Win.ElTabelle.EditType)
            .HighlightEditText = True
        End With

    End Sub

#End Region
End Class
