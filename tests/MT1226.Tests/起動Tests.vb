''' <summary>
''' One test starts the program and checks what start-up shows. It covers the header texts in CntHP,
''' the processing label, and the function-key labels of CntFP with and without Shift. It also
''' checks a field label, a field position and the help text, and that F1 closes the form.
''' </summary>
Public Class 起動Tests

    <Fact>
    Public Sub 起動するとヘッダーとキーと項目が設定から表示されF1で終わる()
        Using g As New 画面
            Dim hp As Object = g.部品(Of Object)("CntHP")
            Assert.Equal("ﾗﾍﾞﾙｺﾝﾄﾛｰﾙﾏｽﾀｰ ﾒﾝﾃﾅﾝｽ|MT1226|Ver 1.0.0|1|1|000001|管理者",
                         g.Ui(Function() String.Join("|", {0, 1, 2, 4, 6, 8, 9}.Select(Function(i) CStr(hp.mcntHP_NAME(i))))))
            Assert.Equal("フリー処理", g.文字("lbl処理区分"))

            'キー : F12 はコードが決まるまで使えない、Shift で担当者・設定
            Dim fp As Control = g.部品(Of Control)("CntFP")
            ' Lists the enabled labels that have text, with line breaks turned into spaces, so a
            ' disabled F12 drops out of the list.
            Dim fncキー = Function() String.Join("|", fp.Controls.OfType(Of Label).Where(Function(lbl) lbl.Enabled AndAlso lbl.Text <> "").Select(Function(lbl) lbl.Text.Replace(vbCrLf, " ")))
            Assert.Equal("F1 終了|F3 中止|F5 フリー|F6 新規|F7 変更|F8 削除|F9 出力|F10 ヘルプ|F11 検索", g.Ui(fncキー))
            g.Ui(Sub() g.キー(Keys.ShiftKey))
            Assert.Equal("F1  担当者|F5  設定", g.Ui(fncキー))
            g.Ui(Sub() GetType(Control).GetMethod("OnKeyUp", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(g.Form, {New KeyEventArgs(Keys.ShiftKey)}))

            '項目は定義ファイルの名前と位置、入ると説明
            Assert.Equal("縦サイズ:", g.文字("lbl縦サイ"))
            Assert.Equal(210, g.Ui(Function() g.部品(Of Control)("txt基準位").Top))
            Assert.Equal("ラベルコードを入力してください 1-99 (F11・Home:検索)", g.文字("lblMemo1"))

            g.Ui(Sub() g.キー(Keys.F1))
            ' Once F1 has disposed the form, Dispose skips its own Close.
            Assert.True(画面.待つ(Function() g.Form.IsDisposed))
        End Using
    End Sub

End Class
