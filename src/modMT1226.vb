Imports Npgsql

'=============================================================================
'   MT1226 共通モジュール
'   ・INI\MT1226.ini の設定値、共通の色・文字、共通オブジェクト
'   ・Sub Main : 設定を読み込み、共通オブジェクトを作ってメイン画面を起動する
'=============================================================================
Public Module modMT1226

#Region "【グローバル変数】"
    '-------------------------------------
    'INI 設定値
    '-------------------------------------
    Public gintIni会社 As Integer                   '会社コード
    Public gintIni店舗 As Integer                   '店舗番号
    Public gintIni端末 As Integer                   '端末番号
    Public glngIni担当者 As Long                    '担当者コード
    Public gintIni端末Level As Integer              '端末レベル
    Public gintIni担当Level As Integer              '担当者レベル（担当者マスターから）
    Public gintIniメンテMode As Integer             '起動時の処理区分（3 以上は変えない）
    Public gintIni検索 As Integer                   'ラベルコード検索 0:マスター検索 1:ラベルコントロール一覧
    Public gblnIni実行chk As Boolean                '実行前の確認
    Public gintIniSuperPassWord As Integer          '設定画面のパスワード
    Public gstrIniConnection As String              'データベース接続文字列

    Public gstrAPL_PATH As String                   'プログラムフォルダ
    Public gstrPGMID As String = "MT1226"
    Public gstrName As String = "MT1226"
    Public gstrVER As String = "Ver " & GetType(modMT1226).Assembly.GetName().Version.ToString(3)

    '-------------------------------------
    '処理区分の色・文字
    '-------------------------------------
    Public gcolBフリー As Color = Color.FromArgb(224, 224, 224)
    Public gcolFフリー As Color = Color.Black
    Public gcolB新規 As Color = Color.LightCyan
    Public gcolF新規 As Color = Color.Blue
    Public gcolB変更 As Color = Color.LightGreen
    Public gcolF変更 As Color = Color.DarkGreen
    Public gcolB削除 As Color = Color.MistyRose
    Public gcolF削除 As Color = Color.Red
    Public gcolB印字 As Color = Color.Lavender
    Public gcolF印字 As Color = Color.Purple
    Public gstrフリー処理 As String = "フリー処理"
    Public gstr新規処理 As String = "新規処理"
    Public gstr変更処理 As String = "変更処理"
    Public gstr削除処理 As String = "削除処理"
    Public gstr印字処理 As String = "印字処理"

    '-------------------------------------
    '共通オブジェクト
    '-------------------------------------
    Public gobjLbcnt As clsLBCNT                    'ラベルコントロールマスター
    Public gobjTanto As clsTANTO                    '担当者マスター
    Public gobjPassWord As frmPassWord              'パスワード入力
    Public gFrmMs_Get As frmMASTER.frmMASTER_GET    'マスター検索
#End Region

    '=========================================================
    ' 起動
    '=========================================================
    Public Sub Main()
        ' The program folder must be set first, because subIni_Read builds the INI path from it.
        gstrAPL_PATH = IO.Path.GetDirectoryName(GetType(modMT1226).Assembly.Location)
        ' Settings are read before any shared object or form is created, and fncDB_Open later uses
        ' the connection string loaded here.
        subIni_Read()

        gobjLbcnt = New clsLBCNT
        gobjTanto = New clsTANTO
        gobjPassWord = New frmPassWord
        gFrmMs_Get = New frmMASTER.frmMASTER_GET

        ' The handler is attached before Application.Run, so it runs each time the message loop
        ' goes idle for the life of the program.
        AddHandler Application.Idle, AddressOf subフォーカス復帰
        Application.Run(New mFrmMT1226)
    End Sub

    '=========================================================
    ' ダイアログやメッセージが閉じた後、一番上の画面の項目にフォーカスを戻す
    ' （Mono はウィンドウマネージャーがないと戻さない）
    '=========================================================
    Private Sub subフォーカス復帰(ByVal sender As Object, ByVal e As EventArgs)
        Dim frmTop As Form = fnc一番上の画面(Nothing)
        ' Focus is restored only when the top form is enabled, does not already hold the focus and
        ' remembers an active control. So a form that already has focus is left alone, and a form
        ' with no active control is skipped.
        If frmTop IsNot Nothing AndAlso frmTop.Enabled AndAlso Not frmTop.ContainsFocus AndAlso frmTop.ActiveControl IsNot Nothing Then
            frmTop.ActiveControl.Focus()
        End If
    End Sub

    '表示中の一番上の画面（frmExcept を除く）
    Private Function fnc一番上の画面(ByVal frmExcept As Form) As Form
        ' Takes the last visible entry in Application.OpenForms and gives Nothing when none is
        ' visible. Passing Nothing excludes no form, because every listed form is non-null.
        Return Application.OpenForms.Cast(Of Form).LastOrDefault(Function(frm) frm IsNot frmExcept AndAlso frm.Visible)
    End Function

    '=========================================================
    ' INI\MT1226.ini 読み込み（キー=値）
    '=========================================================
    Private Sub subIni_Read()
        ' The indexer assignment below overwrites, so a key repeated in the file keeps its last
        ' value.
        Dim dicIni As New Dictionary(Of String, String)

        ' A missing file or folder throws here and stops Main before any form opens.
        For Each strLine As String In IO.File.ReadAllLines(gstrAPL_PATH & "\INI\MT1226.ini", Text.Encoding.GetEncoding("Shift_JIS"))
            Dim intPos As Integer = strLine.IndexOf("="c)
            ' Only the first "=" splits the line. "CONNECTION=Host=a;Port=5432" gives key
            ' "CONNECTION" and value "Host=a;Port=5432". A line with no "=", or with "=" at
            ' position 0 (empty key), is skipped, as is any line starting with ";".
            If intPos > 0 AndAlso Not strLine.StartsWith(";") Then
                dicIni(strLine.Substring(0, intPos).Trim) = strLine.Substring(intPos + 1).Trim
            End If
        Next

        ' Lookups are case-sensitive with the default comparer. A missing key throws
        ' KeyNotFoundException, and a non-numeric value throws InvalidCastException.
        gintIni会社 = CInt(dicIni("KAISYA"))
        gintIni店舗 = CInt(dicIni("TENPO"))
        gintIni端末 = CInt(dicIni("TANMATU"))
        glngIni担当者 = CLng(dicIni("TANTO"))
        gintIni端末Level = CInt(dicIni("TANMATU_LEVEL"))
        gintIniメンテMode = CInt(dicIni("MENTE_MODE"))
        gintIni検索 = CInt(dicIni("KENSAKU"))
        ' Any non-zero number turns the check on, so "2" gives True and "0" gives False.
        gblnIni実行chk = CInt(dicIni("JIKKO_CHK")) <> 0
        gintIniSuperPassWord = CInt(dicIni("SUPER_PASSWORD"))
        gstrIniConnection = dicIni("CONNECTION")
    End Sub

    '=========================================================
    ' ダイアログのモーダル表示
    ' 開く時は呼び出し元の項目から、閉じたら呼び出し元の項目へフォーカスを移す
    ' （Mono は Windows と違い、閉じた後にフォーカスを戻さない。メッセージの後
    ' すぐ開く時は Idle のフォーカス復帰より先になる）
    '=========================================================
    Friend Function fncダイアログ表示(ByVal frmDialog As Form, ByVal fncShow As Func(Of DialogResult)) As DialogResult
        ' The dialog itself is excluded so the caller's form is chosen even when the dialog is
        ' already listed as visible.
        Dim frmOwner As Form = fnc一番上の画面(frmDialog)
        ' The control is captured before fncShow runs, so it is the one that was active when the
        ' dialog was requested. If no owner or active control exists, focus is not touched before
        ' or after.
        Dim ctlFocus As Control = If(frmOwner Is Nothing, Nothing, frmOwner.ActiveControl)

        If ctlFocus IsNot Nothing Then ctlFocus.Focus()
        ' The result goes into the function name so that the refocus below still runs before
        ' returning. An exception from fncShow skips that refocus.
        fncダイアログ表示 = fncShow()
        If ctlFocus IsNot Nothing Then ctlFocus.Focus()
    End Function

    '=========================================================
    ' データベース接続
    '=========================================================
    Public Function fncDB_Open() As NpgsqlConnection
        ' The connection is returned already open, and the caller owns it and must dispose it, as
        ' the tests do with Using. An invalid string or an unreachable server throws from Open.
        Dim con As New NpgsqlConnection(gstrIniConnection)
        con.Open()
        Return con
    End Function

End Module
