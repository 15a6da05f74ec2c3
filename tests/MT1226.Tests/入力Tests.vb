''' <summary>
''' Checks input rules on detail fields for a new label code. One test checks that the symbol field
''' rejects full-width characters, both on keypress and when leaving the field. The other checks
''' that a numeric field shows a range message and holds focus until a valid value is entered.
''' </summary>
Public Class 入力Tests

    <Fact>
    Public Sub 記号項目は全角を受け付けない()
        Using g As New 画面
            g.新規コード(16)
            Dim txt As Control = g.部品(Of Control)("txt０")
            Dim fnc押下 = Function(chr As Char)
                              Dim e As New KeyPressEventArgs(chr)
                              ' Invokes the protected OnKeyPress by reflection, so the field's
                              ' KeyPress handling runs without a real keystroke. Handled True
                              ' means the character was rejected.
                              GetType(Control).GetMethod("OnKeyPress", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(txt, {e})
                              Return e.Handled
                          End Function
            g.Ui(Sub() txt.Focus())
            ' Full-width "５" is expected to be blocked, while half-width "5" passes.
            Assert.True(g.Ui(Function() fnc押下("５"c)))
            Assert.False(g.Ui(Function() fnc押下("5"c)))

            '貼り付けなどで入った全角は離れる時に消す
            g.非同期(Sub() g.入力("txt０", "５"))
            Assert.Equal(" 入力は半角文字です。", g.メッセージ())
            Assert.Equal("", g.後(Function() g.部品(Of Control)("txt０").Text, ""))
        End Using
    End Sub

    <Fact>
    Public Sub 数値項目は範囲外でメッセージを出して留まる()
        Using g As New 画面
            g.新規コード(16)
            g.非同期(Sub() g.入力("txtフラグ１", "100"))
            Assert.Equal("入力は 1-99 です。", g.メッセージ())
            Assert.True(g.後(Function() CBool(g.部品(Of Object)("txtフラグ１").NnsErrValue), True))
            Assert.Equal("txtフラグ１", g.後(Function() g.Form.ActiveControl.Name, "txtフラグ１"))

            g.Ui(Sub() g.入力("txtフラグ１", "12"))
            Assert.False(g.Ui(Function() CBool(g.部品(Of Object)("txtフラグ１").NnsErrValue)))
            Assert.NotEqual("txtフラグ１", g.Ui(Function() g.Form.ActiveControl.Name))
        End Using
    End Sub

End Class
