' Shows the label control master maintenance settings screen, with a header bar and a function-key
' panel where F1, F3 and F12 are enabled, then asks for a password. The Shown handler sets up the
' header and panel and draws the panel, and only then opens the password dialog; a wrong password
' closes the form. KeyDown passes F1–F12 to the panel as numbers 1–12, and the panel's key event
' closes the form on F1.
Option Explicit On 

Public Class FrmMT1226_設定
    Private Fkey(24) As Boolean             'F動作制御
    Const F終了 As Integer = 1              '参照で使用するやつ
    Const F中止 As Integer = 3              '参照で使用するやつ
    Const F実行 As Integer = 12             '参照で使用するやつ
    ''' <summary>
    ''' フォーム初期起動ルーチン
    ''' </summary>
    Private Sub FrmMT1226_設定_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        'ヘッダー初期処理
        CntHP.mcntHP_Init()
        'タイトル設定
        CntFP.mcntFP_Init()
        'SUB見出し表示バー(P0310)
        CntHP.mcntHP_NAME(0) = "＜＜ ﾗﾍﾞﾙｺﾝﾄﾛｰﾙﾏｽﾀｰ ﾒﾝﾃﾅﾝｽ　設定 ＞＞"
        'タイトル表示
        CntHP.mcntHP_Disp()
        ' All three configured keys (F1, F3 and F12) are enabled on this screen.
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
        CntFP.mcntFPintF_FUNC(F中止) = True
        'ファンクションコントロール名称設定
        CntFP.mcntFPstrL_NAME(F中止) = "F3"
        'ボタン作成にファンクション名称設定
        CntFP.mcntFPstrB_NAME(F中止) = "中止"
        'ボタン色設定(全体のボタンカラー)
        CntFP.mcntFPcolBColor(F中止) = Color.LightPink
        'ボタン色設定(文字)
        CntFP.mcntFPcolFColor(F中止) = Color.Red
        'F12 実行
        CntFP.mcntFPintF_FUNC(F実行) = True
        'ファンクションコントロール名称設定
        CntFP.mcntFPstrL_NAME(F実行) = "F12"
        'ボタン作成にファンクション名称設定
        CntFP.mcntFPstrB_NAME(F実行) = "実行"
        'ボタン色設定(全体のボタンカラー)
        CntFP.mcntFPcolBColor(F実行) = Color.WhiteSmoke
        'ボタン色設定(文字)
        CntFP.mcntFPcolFColor(F実行) = Color.DarkGreen
        For index = 1 To 24
            Fkey(index) = CntFP.mcntFPintF_FUNC(index)
        Next index
        CntFP.cntsubFP_Disp(1)

        ' The password check runs last, so the header and panel are already drawn when the dialog
        ' opens over the form.
        sub処理開始()

    End Sub
    Private Sub FrmMT1226_設定_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown

        Select Case e.KeyCode
            Case Keys.F1 To Keys.F12
                ' Same mapping as above: F5 is 116, and 116 minus 111 gives 5.
                CntFP.cntFkey_Down_Chk(e.KeyCode - 111)
        End Select
    End Sub

    Private Sub FrmMT1226_設定_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyUp

    End Sub

    Private Sub CntFP_cntFkey_Down(ByVal e As Integer) Handles CntFP.cntFkey_Down
        Select Case e
            Case F終了
                Me.Close()
            ' F3 and F12 are matched here but trigger nothing in this handler.
            Case F中止
            Case F実行
        End Select
    End Sub

    Private Sub sub処理開始()
        gobjPassWord.ShowDialog()
        ' ShowDialog is modal, so mintPassWord is read only after the dialog closes; any value
        ' other than gintIniSuperPassWord shows the message and closes this form.
        If gobjPassWord.mintPassWord <> gintIniSuperPassWord Then
            MsgBox("パスワードが違います。処理を終了します。")
            Me.Close()
        End If
    End Sub

End Class
