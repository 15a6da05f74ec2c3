''' <summary>
''' Exercises the dialogs the main form opens from keys: label-code search by master search or by
''' the label control list, operator change with a password, CSV export, help and the settings
''' screen. Tests that need data first seed LBCNT or TANTO through DB. Keys that open a modal dialog
''' are sent through g.非同期, and the dialog is then answered with the 検索選択, パスワード or 入力待ち helpers.
''' Each test ends by checking the resulting control text, message or form visibility.
''' </summary>
Public Class ダイアログTests

    <Fact>
    Public Sub F11でラベルコードを選ぶとコードが入り読み込む()
        Using g As New 画面
            DB.ラベル登録(21, "AAA")
            g.非同期(Sub() g.キー(Keys.F11))
            g.検索選択("21")
            Assert.Equal("ラベル21", g.後(Function() g.部品(Of Control)("txtラベル名称").Text, "ラベル21"))
            Assert.Equal("21", g.文字("txtラベルコード"))
            Assert.Equal("変更処理", g.文字("lbl処理区分"))
        End Using
    End Sub

    <Fact>
    Public Sub 検索設定1ではラベルコントロール一覧から選ぶ()
        Using g As New 画面
            DB.ラベル登録(22, "AAA")
            ' Changes the module-wide search setting so that Home is expected to open
            ' mFrmLBCNT_OUT instead of master search.
            MT1226.gintIni検索 = 1
            g.非同期(Sub() g.キー(Keys.Home))
            Dim frm As Form = g.入力待ち("mFrmLBCNT_OUT")
            g.Ui(Sub()
                     Dim dgv As DataGridView = frm.Controls.OfType(Of DataGridView).First()
                     ' The row is found by its first cell being "22", so the seeded code is chosen
                     ' however many other LBCNT rows the list shows.
                     dgv.CurrentCell = dgv.Rows.Cast(Of DataGridViewRow).First(Function(row) CStr(row.Cells(0).Value) = "22").Cells(0)
                     g.キー(Keys.F12, frm)
                 End Sub)
            Assert.Equal("ラベル22", g.後(Function() g.部品(Of Control)("txtラベル名称").Text, "ラベル22"))
            Assert.Equal("22", g.文字("txtラベルコード"))
        End Using
    End Sub

    <Fact>
    Public Sub Shift_F1で担当者を選びパスワードが合えば替わる()
        Using g As New 画面
            DB.実行("DELETE FROM TANTO WHERE CD = 2")
            ' Seeds operator 2 with level 7 and password 1234, so the first attempt with 1111 must
            ' be refused.
            DB.実行("INSERT INTO TANTO (KAISYA, CD, NM, TLEVEL, PASSWORD) VALUES (1, 2, '担当二', 7, 1234)")

            '違うパスワードは断られ、一覧に戻る
            g.非同期(Sub() g.Shiftキー(Keys.F1))
            g.検索選択("2")
            g.パスワード("1111")
            Assert.Equal("パスワードが違います。担当者入力できません", g.メッセージ())
            g.検索選択("2")
            g.パスワード("1234")

            Dim hp As Object = g.部品(Of Object)("CntHP")
            Assert.Equal("担当二", g.後(Function() CStr(hp.mcntHP_NAME(9)), "担当二"))
            ' The operator code is expected zero-padded to six digits, so 2 shows as "000002".
            Assert.Equal("000002", g.Ui(Function() CStr(hp.mcntHP_NAME(8))))
            'レベル 7 の担当者には レベル 5 の項目は出ない
            Assert.False(g.Ui(Function() g.部品(Of Control)("txtラベル名称").Visible))
        End Using
    End Sub

    <Fact>
    Public Sub F9で一覧をCSVに出力する()
        Using g As New 画面
            DB.ラベル登録(23, "AAA", "BBB")
            g.非同期(Sub() g.キー(Keys.F9))
            Dim frm As Form = g.入力待ち("mFrmLBCNT_OUT")
            g.非同期(Sub() g.キー(Keys.F12, frm))
            Dim strMsg As String = g.メッセージ()

            ' The first line of the message is the output file path. The header line is not
            ' counted, so the reported count is the line count minus one.
            Dim strFile As String = strMsg.Split({vbCrLf}, StringSplitOptions.None)(0)
            Dim strLines() As String = IO.File.ReadAllLines(strFile, Text.Encoding.GetEncoding("Shift_JIS"))
            Assert.StartsWith("KAISYA,CD,LFILDNO,NM,", strLines(0))
            Assert.Contains(strLines, Function(str) str.StartsWith("1,23,2,ラベル23,") AndAlso str.EndsWith(",BBB"))
            Assert.EndsWith((strLines.Length - 1) & " 件出力しました。", strMsg)
            g.Ui(Sub() g.キー(Keys.F1, frm))
        End Using
    End Sub

    <Fact>
    Public Sub F10でヘルプを開きF1で閉じる()
        Using g As New 画面
            g.非同期(Sub() g.キー(Keys.F10))
            Dim frm As Form = g.ダイアログ("FrmMT1226_ヘルプ")
            Assert.StartsWith("明細部分の項目", g.Ui(Function() g.部品(Of Control)("Label6", frm).Text))
            g.Ui(Sub() g.キー(Keys.F1, frm))
            Assert.False(g.後(Function() frm.Visible, False))
        End Using
    End Sub

    <Fact>
    Public Sub Shift_F5の設定はスーパーパスワードが要る()
        Using g As New 画面
            g.非同期(Sub() g.Shiftキー(Keys.F5))
            g.パスワード("1")
            Assert.Equal("パスワードが違います。処理を終了します。", g.メッセージ())
            ' After a wrong super password, the settings form must not be open at all.
            Assert.Null(g.後(Function() 画面.開いている画面("FrmMT1226_設定"), Nothing))

            g.Ui(Sub() g.キー(Keys.ShiftKey))
            g.非同期(Sub() g.Shiftキー(Keys.F5))
            g.パスワード("1226")
            Dim frm As Form = g.ダイアログ("FrmMT1226_設定")
            g.Ui(Sub() g.キー(Keys.F1, frm))
            Assert.False(g.後(Function() frm.Visible, False))
        End Using
    End Sub

End Class
