' Loads the screen's item definitions from an XML file and uses them to drive the input boxes.
' subXml_画面定義_Read reads the file as Shift_JIS and deserializes it. subXml_to_項目Data then splits
' each comma-separated definition string into one entry of mudt項目Data, and sub画面項目セット処理 runs after
' that. The focus handlers use a text box's Tag as an index into mudt項目Data: on focus they show
' that entry's memo, and on leave they check the input against the entry's mintTag. Function-key
' on/off flags are copied into CntFP and redrawn.
Option Strict Off
Option Explicit On
Imports System.Data.OracleClient
Imports System.Xml.Serialization
Imports System.IO
Partial Public Class mFrmMT1226
    Inherits System.Windows.Forms.Form

    '画面定義用変数============================================


    Private Const Fヘルプ As Integer = 10
    Private Const F検索 As Integer = 11
    Private Const F実行 As Integer = 12
    Private Const F担当 As Integer = 13
    Private Const F設定 As Integer = 17

    '=========================================================
    ' ファンクションキーに対し使用するON/OFF設定 
    '=========================================================
    Private Sub subFkey_Function()
        Dim Fcnt As Integer
        ' Copies slots 1 to 24 of Fkey one by one, so slot 0 is never copied, and redraws only
        ' after all flags are set.
        For Fcnt = 1 To 24
            Me.CntFP.mcntFPintF_FUNC(Fcnt) = Fkey(Fcnt)
        Next
        Me.CntFP.cntsubFP_Disp(1)
    End Sub


    '=========================================================
    ' テキストボックス GotFocus 
    '=========================================================
    Private Sub subTextBox_GotFocus(ByVal sender As Object, ByVal e As EventArgs)
        Dim index As Integer
        ' Tag holds the index into mudt項目Data. Because Option Strict is off, a numeric string Tag
        ' converts, and a Tag of Nothing gives 0, which shows entry 0's memo.
        index = CType(CType(sender, TextBox).Tag, Integer)
        lblMemo1.Text = mudt項目Data(index).mstrMemo1
    End Sub

    '=========================================================
    ' テキストボックス LostFocus 
    '=========================================================
    Private Sub subTextBox_Leave(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim index As Integer
        Dim intNo As Integer
        Dim NnsTxt As NnsTextBox.NnsTextBox
        'Cast down as NnsTextBox
        NnsTxt = CType(sender, NnsTextBox.NnsTextBox)
        'モデルレス画面のためコントロールチェック用
        mconCONTROL = Me.ActiveControl
        index = CType(NnsTxt.Tag, Integer)
        ' The Tag only locates the entry, and the entry's mintTag decides which restriction
        ' applies.
        intNo = mudt項目Data(index).mintTag
        '半角項目の入力制限
        sub入力制限(NnsTxt, intNo)

    End Sub

    '=========================================================
    ' テキストボックス入力制限
    '=========================================================
    Private Sub sub入力制限(ByVal NnsTxt As NnsTextBox.NnsTextBox, ByVal intNo As Integer)
        ' Under Shift_JIS a half-width character counts as 1 byte and a full-width one as 2: "5"
        ' gives 1, "５" gives 2, and "12" gives 2.
        Dim lngLength As Long = Shift_JIS.GetByteCount(NnsTxt.Text)

        '指定されたバイト数以上だった時にアラートを表示します。

        'intNo　=　7　ｄ～　16　の時に判断
        'これ以外の項目は数字二ュメリックコントローラーを設定している
        Select Case intNo
            Case 7 To 16
                '数字項目
                If lngLength >= 2 Then
                    MsgBox(" 入力は半角文字です。")
                    NnsTxt.Text = ""
                    ' Moves focus backward in tab order from whatever control is active now,
                    ' counting only tab stops, including nested controls and wrapping around.
                    Me.SelectNextControl(Me.ActiveControl, False, True, True, True)
                    Exit Sub
                End If
        End Select

    End Sub


    'ｎｎｎ==================================================================================
    '  ＸＭＬ項目定義読み込み
    'ｎｎｎ==================================================================================
    Private Sub subXml_画面定義_Read()
        'Xml ファイル名称
        mstrXml画面定義_File = gstrAPL_PATH & mstr画面定義_File

        'ファイルを読み込む
        Dim sr As New StreamReader(mstrXml画面定義_File, Shift_JIS)

        ' Failures in the conversion steps and in sub画面項目セット処理 are caught here along with
        ' deserialization errors. The reader is closed in both branches, so it is closed twice
        ' when a later step fails.
        Try
            'シリアル化
            mXml画面定義 = CType(serializer.Deserialize(sr), XmlData)
            sr.Close()
            Call subXml_to_項目Data()
            sub画面項目セット処理()

        Catch e As Exception
            ' mudt項目Data may then be only partly filled, so the failure is shown.
            sr.Close()
            ' Shows the full file path and the exception text, then returns without rethrowing, so
            ' the form keeps running with whatever entries were filled.
            MsgBox(mstrXml画面定義_File & vbCrLf & e.Message, MsgBoxStyle.OkOnly, "警告")
        End Try

    End Sub

    ''' <summary>
    ''' Fills entries 1 to 22 in a fixed order, one per XML property, while entry 0 only gets
    ''' mintHome set to 14.
    ''' </summary>
    Private Sub subXml_to_項目Data()
        Dim strWk() As String

        'スタートフィールド初期化（会社コ－ド）
        mudt項目Data(0).mintHome = 14

        ' Every definition string needs at least 14 comma-separated fields, otherwise reading
        ' strData(13) throws. Any extra fields are ignored.
        strWk = Split(mXml画面定義.Xml会社コード, ",")
        Call sub各項目定義変換処理(strWk, 1)
        strWk = Split(mXml画面定義.Xmlラベルコード, ",")
        Call sub各項目定義変換処理(strWk, 2)
        strWk = Split(mXml画面定義.Xmlラベル名称, ",")
        Call sub各項目定義変換処理(strWk, 3)
        strWk = Split(mXml画面定義.Xmlフラグ1, ",")
        Call sub各項目定義変換処理(strWk, 4)
        strWk = Split(mXml画面定義.Xmlフラグ2, ",")
        Call sub各項目定義変換処理(strWk, 5)
        strWk = Split(mXml画面定義.Xmlフラグ3, ",")
        Call sub各項目定義変換処理(strWk, 6)

        'サンプルサイズ設定
        strWk = Split(mXml画面定義.Xml0, ",")
        Call sub各項目定義変換処理(strWk, 7)

        'MDS基準セット
        strWk = Split(mXml画面定義.Xml1, ",")
        Call sub各項目定義変換処理(strWk, 8)

        'MDS記録
        strWk = Split(mXml画面定義.Xml2, ",")
        Call sub各項目定義変換処理(strWk, 9)

        'F2ベルセット
        strWk = Split(mXml画面定義.Xml3, ",")
        Call sub各項目定義変換処理(strWk, 10)

        'F3基準設定
        strWk = Split(mXml画面定義.Xml4, ",")
        Call sub各項目定義変換処理(strWk, 11)

        'F4機器設定
        strWk = Split(mXml画面定義.Xml5, ",")
        Call sub各項目定義変換処理(strWk, 12)

        'F5イージ設定
        strWk = Split(mXml画面定義.Xml6, ",")
        Call sub各項目定義変換処理(strWk, 13)

        'F8セン
        strWk = Split(mXml画面定義.Xml7, ",")
        Call sub各項目定義変換処理(strWk, 14)

        'F9カット
        strWk = Split(mXml画面定義.Xml8, ",")
        Call sub各項目定義変換処理(strWk, 15)

        'F10排出カット
        strWk = Split(mXml画面定義.Xml9, ",")
        Call sub各項目定義変換処理(strWk, 16)

        '縦サイズ
        strWk = Split(mXml画面定義.Xml縦サイ, ",")
        Call sub各項目定義変換処理(strWk, 17)

        '基準位置
        strWk = Split(mXml画面定義.Xml基準位, ",")
        Call sub各項目定義変換処理(strWk, 18)

        '用紙種類
        strWk = Split(mXml画面定義.Xml用紙種, ",")
        Call sub各項目定義変換処理(strWk, 19)

        'セント設定
        strWk = Split(mXml画面定義.Xmlセン, ",")
        Call sub各項目定義変換処理(strWk, 20)

        'カットの動作
        strWk = Split(mXml画面定義.Xmlカット動作, ",")
        Call sub各項目定義変換処理(strWk, 21)

        '排出カット
        strWk = Split(mXml画面定義.Xml排出カット, ",")
        Call sub各項目定義変換処理(strWk, 22)

    End Sub

    ''画面印刷用の項目定義
    Private Sub sub各項目定義変換処理(ByVal strData() As String, ByVal intI As Integer)
        Dim intJ As Integer

        For intJ = 0 To mintMax_項目
            mudt項目Data(intI).mstrName = strData(0)                                   '項目名
            ' Numeric fields go through CType, so non-numeric text throws. Under Option Strict
            ' Off, an empty field also fails to convert, and the read routine's Catch reports it.
            mudt項目Data(intI).mintLevel = CType(strData(1), Integer)                                 'レベル
            ' The third field becomes mintTag, which is the value sub入力制限 tests against 7 to 16.
            mudt項目Data(intI).mintTag = CType(strData(2), Integer)                                   'タグ
            mudt項目Data(intI).mintLine = CType(strData(3), Integer)                                  '印刷行位置
            mudt項目Data(intI).mintPos1 = CType(strData(4), Integer)                                  '１列位置
            mudt項目Data(intI).mintPos2 = CType(strData(5), Integer)                                  '２列位置
            mudt項目Data(intI).mintPos3 = CType(strData(6), Integer)                                  '３列位置
            mudt項目Data(intI).mintPos4 = CType(strData(7), Integer)                                  '４列位置
            mudt項目Data(intI).mintIndex = CType(strData(8), Integer)                                 'ｲﾝﾃﾞｯｸｽ
            mudt項目Data(intI).mintTabStop = CType(strData(9), Integer)                               'タブストップ
            ' For entries 1 to 22 the eleventh field sets mintHome, and only entry 0 keeps the
            ' fixed 14.
            mudt項目Data(intI).mintHome = CType(strData(10), Integer)                                  'Ｆ項目
            mudt項目Data(intI).mstrNewSet = strData(11)                                 'NewSet
            ' The thirteenth field is the text that subTextBox_GotFocus shows in lblMemo1.
            mudt項目Data(intI).mstrMemo1 = strData(12)                                  'Memo
            mudt項目Data(intI).mstrMemo2 = strData(13)                                  'Memo
        Next
    End Sub
End Class
