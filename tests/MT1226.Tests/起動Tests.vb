Public Class 起動Tests

    <Fact>
    Public Sub 起動するとヘッダーとキーと項目が設定から表示される()
        Using g As New 画面
            Dim hp As Object = g.部品(Of Object)("CntHP")
            Assert.Equal("000001", CStr(hp.mcntHP_NAME(8)))
            Assert.Equal("管理者", CStr(hp.mcntHP_NAME(9)))
            Assert.Equal("フリー処理", g.文字("lbl処理区分"))
            Assert.Equal("縦サイズ:", g.文字("lbl縦サイ"))
        End Using
    End Sub

End Class
