''' <summary>
''' Covers main-form operations: code checks in new and change modes, the empty-code guard, clearing
''' with F3, the mode keys F5 to F8 with their colors and labels, and removal of blank detail rows.
''' Each test uses a fresh 画面 inside Using. Tests that depend on a code seed or delete it through DB
''' first, and then read results back through the g.Ui and g.文字 helpers.
''' </summary>
Public Class 操作Tests

    <Fact>
    Public Sub 新規で登録済みコードは注意して消す()
        Using g As New 画面
            DB.ラベル登録(14, "AAA")
            g.Ui(Sub() g.キー(Keys.F6))
            g.非同期(Sub() g.入力("txtラベルコード", "14"))
            Assert.Equal("すでにラベルコード登録済みです。", g.メッセージ())
            Assert.Equal("", g.後(Function() g.部品(Of Control)("txtラベルコード").Text, ""))
            Assert.Equal("14 は登録済みです。", g.文字("lblラベルコードコメント"))
        End Using
    End Sub

    <Fact>
    Public Sub 変更で未登録コードは注意して消す()
        Using g As New 画面
            DB.実行("DELETE FROM LBCNT WHERE CD = 15")
            g.Ui(Sub() g.キー(Keys.F7))
            g.非同期(Sub() g.入力("txtラベルコード", "15"))
            Assert.Equal("ラベルコードは未登録です。", g.メッセージ())
            Assert.Equal("", g.後(Function() g.部品(Of Control)("txtラベルコード").Text, ""))
            Assert.Equal("15 は未登録です。", g.文字("lblラベルコードコメント"))
        End Using
    End Sub

    <Fact>
    Public Sub 空のコードはフォーカスを離さない()
        Using g As New 画面
            g.Ui(Sub() g.入力("txtラベルコード", ""))
            Assert.Equal("txtラベルコード", g.Ui(Function() g.Form.ActiveControl.Name))
        End Using
    End Sub

    <Fact>
    Public Sub F3は画面を消してフリーに戻す()
        Using g As New 画面
            DB.ラベル登録(12, "AAA", "BBB")
            g.Ui(Sub() g.入力("txtラベルコード", "12"))
            g.Ui(Sub() g.キー(Keys.F3))
            Assert.Equal("", g.文字("txtラベルコード"))
            Assert.Equal("", g.文字("txtラベル名称"))
            Assert.Equal("フリー処理", g.文字("lbl処理区分"))
            ' MaxMRows counts the trailing new row, so a cleared grid is expected to report 1.
            Assert.Equal(1, g.Ui(Function() CInt(g.部品(Of Object)("mrsLBCNT").MaxMRows)))
            Assert.True(g.Ui(Function() g.部品(Of Control)("txtラベルコード").Enabled))
        End Using
    End Sub

    <Fact>
    Public Sub F5からF8で処理区分の色と表示が変わる()
        Using g As New 画面
            For Each obj In {(Keys.F6, "新規処理", MT1226.gcolB新規), (Keys.F7, "変更処理", MT1226.gcolB変更),
                             (Keys.F8, "削除処理", MT1226.gcolB削除), (Keys.F5, "フリー処理", MT1226.gcolBフリー)}
                g.Ui(Sub() g.キー(obj.Item1))
                Assert.Equal(obj.Item2, g.文字("lbl処理区分"))
                ' The form background must match the module color for each mode. F5 runs last,
                ' which returns the form to free mode.
                Assert.Equal(obj.Item3, g.Ui(Function() g.Form.BackColor))
            Next
        End Using
    End Sub

    <Fact>
    Public Sub 明細の空白行はカーソルが離れると消える()
        Using g As New 画面
            g.新規コード(17)
            Dim grid As Object = g.部品(Of Object)("mrsLBCNT")
            g.Ui(Sub()
                     ' Writing to row 0 and then row 1 confirms each row in turn and adds a new
                     ' row after it. One new row becomes 3 rows in total, as asserted below.
                     grid(0, "LDATA").Value = "AAA"
                     For Each strCol In {"LMOJI", "LTATE", "LYOKO", "LKAITEN", "LMOJIKAN", "LTATEBAI", "LYOKOBAI", "LBAR", "LCHECK"}
                         grid(1, strCol).Value = "0"
                     Next
                     grid(1, "LDATA").Value = ""
                 End Sub)
            Assert.Equal(3, g.Ui(Function() CInt(grid.MaxMRows)))
            g.Ui(Sub()
                     grid.Focus()
                     ' Entering row 1 and then leaving it for row 0 raises LeaveCell for the blank
                     ' row. The row is expected to be removed, leaving row 0 and the new row.
                     grid.CurrentCell = grid.Item(1, 1)
                     grid.CurrentCell = grid.Item(1, 0)
                 End Sub)
            Assert.Equal(2, g.Ui(Function() CInt(grid.MaxMRows)))
            Assert.Equal("AAA", g.Ui(Function() grid(0, "LDATA").Text))
        End Using
    End Sub

End Class
