' Shows the label control master maintenance help screen, with a header bar and a function-key
' panel where only F1 (close) is enabled. The Shown handler configures the header and the panel's
' per-key arrays, then draws the panel. KeyDown passes F1–F12 to the panel as numbers 1–12, and
' the panel's key event closes the form on F1.
Option Explicit On 

Public Class FrmMT1226_ヘルプ
    Private Fkey(24) As Boolean             'F動作制御
    ''' <summary>
    ''' These constants are F-key numbers, used both as indexes into the panel's per-key arrays and
    ''' as the values matched in the panel's key event.
    ''' </summary>
    Const F終了 As Integer = 1              '参照で使用するやつ
    Const F中止 As Integer = 3              '参照で使用するやつ
    Const F実行 As Integer = 12             '参照で使用するやつ
    ''' <summary>
    ''' フォーム初期起動ルーチン
    ''' </summary>
    Private Sub FrmMT1226_ヘルプ_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        'ヘッダー初期処理
        CntHP.mcntHP_Init()
        'タイトル設定
        CntFP.mcntFP_Init()
        'SUB見出し表示バー(P0310)
        CntHP.mcntHP_NAME(0) = "＜＜ ﾗﾍﾞﾙｺﾝﾄﾛｰﾙﾏｽﾀｰ ﾒﾝﾃﾅﾝｽ　ﾍﾙﾌﾟ ＞＞"
        'タイトル表示
        CntHP.mcntHP_Disp()
        ' Entries 1 to 24 of these arrays are indexed by F-key number; F3 and F12 get a label and
        ' colours below but stay disabled on this screen.
        CntFP.mcntFPintF_FUNC(0) = True
        'F1 終了
        CntFP.mcntFPintF_FUNC(F終了) = True
        'ファンクションコントロール名称設定
        CntFP.mcntFPstrL_NAME(F終了) = "F1"
        'ボタン作成にファンクション名称設定
        CntFP.mcntFPstrB_NAME(F終了) = "終了"
        'ボタン色設定(全体のボタンカラー)
        CntFP.mcntFPcolBColor(F終了) = Color.LightCoral
        'ボタン色設定(文字)
        CntFP.mcntFPcolFColor(F終了) = Color.Black
        'F3 中止
        CntFP.mcntFPintF_FUNC(F中止) = False
        'ファンクションコントロール名称設定
        CntFP.mcntFPstrL_NAME(F中止) = "F3"
        'ボタン作成にファンクション名称設定
        CntFP.mcntFPstrB_NAME(F中止) = "中止"
        'ボタン色設定(全体のボタンカラー)
        CntFP.mcntFPcolBColor(F中止) = Color.LightPink
        'ボタン色設定(文字)
        CntFP.mcntFPcolFColor(F中止) = Color.Red
        'F12 実行
        CntFP.mcntFPintF_FUNC(F実行) = False
        'ファンクションコントロール名称設定
        CntFP.mcntFPstrL_NAME(F実行) = "F12"
        'ボタン作成にファンクション名称設定
        CntFP.mcntFPstrB_NAME(F実行) = "実行"
        'ボタン色設定(全体のボタンカラー)
        CntFP.mcntFPcolBColor(F実行) = Color.WhiteSmoke
        'ボタン色設定(文字)
        CntFP.mcntFPcolFColor(F実行) = Color.DarkGreen
        ' Copies the enabled flags for keys 1 to 24 only after every key is configured, so the
        ' copy matches the settings above; index 0 is not copied.
        For index = 1 To 24
            Fkey(index) = CntFP.mcntFPintF_FUNC(index)
        Next index
        CntFP.cntsubFP_Disp(1)

    End Sub
    Private Sub FrmMT1226_ヘルプ_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown

        Select Case e.KeyCode
            Case Keys.F1 To Keys.F12
                ' Keys.F1 is 112, so subtracting 111 gives the F-key number: F1 becomes 1 and F12
                ' (123) becomes 12, matching the constants.
                CntFP.cntFkey_Down_Chk(e.KeyCode - 111)
        End Select
    End Sub

    Private Sub FrmMT1226_ヘルプ_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyUp

    End Sub

    Private Sub CntFP_cntFkey_Down(ByVal e As Integer) Handles CntFP.cntFkey_Down
        Select Case e
            Case F終了
                ' Only F1 closes the form; any other key number falls through with no action.
                Me.Close()
        End Select
    End Sub


End Class
