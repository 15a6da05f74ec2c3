''' <summary>
''' Each test starts the program on its own thread through 画面, then drives the main form: it enters
''' a code, fills the grid mrsLBCNT and presses function keys. It checks both the on-screen status
''' text and the rows stored in LBCNT. F12 is always sent through 非同期, because it opens a
''' confirmation box that メッセージ answers. The result is then read with 後, which polls until the
''' expected status text appears. The tests cover new entry, lookup, change, keyboard entry of grid
''' rows and deletion.
''' </summary>
Public Class 登録Tests

    <Fact>
    Public Sub 新規_未登録コードに見出しと明細を入れて実行すると全行を登録する()
        Using g As New 画面
            ' Code 11 is cleared first, so entering it puts the screen in new mode, which the next
            ' assert checks.
            DB.実行("DELETE FROM LBCNT WHERE CD = 11")
            g.Ui(Sub() g.入力("txtラベルコード", "11"))
            Assert.Equal("新規処理", g.文字("lbl処理区分"))
            Assert.Equal("1020", g.文字("txt基準位"))

            ' The grid is used late-bound as Object: grid(row, column) gives a cell whose Value is
            ' set and whose Text is read, always inside Ui.
            Dim grid As Object = g.部品(Of Object)("mrsLBCNT")
            g.Ui(Sub()
                     g.部品(Of Control)("txtラベル名称").Text = "新しいラベル"
                     g.部品(Of Control)("txt０").Text = "Z"
                     grid(0, "LFILDNO").Value = "1" : grid(0, "LMOJI").Value = "3" : grid(0, "LDATA").Value = "BBBB"
                     grid(1, "LFILDNO").Value = "2" : grid(1, "LTATE").Value = "40" : grid(1, "LDATA").Value = "SSSSSS"
                 End Sub)
            ' Only rows 0 and 1 were filled, yet a count of three is expected.
            Assert.Equal(3, g.Ui(Function() CInt(grid.MaxMRows)))
            g.非同期(Sub() g.キー(Keys.F12))
            ' メッセージ clicks Yes and returns the box text, so one call both answers and checks the
            ' confirmation.
            Assert.Contains("新規登録処理", g.メッセージ("Yes"))

            Assert.Equal("ラベルコード : 11 を新規登録しました。", g.後(Function() CStr(g.部品(Of Object)("CntFP").mcntFPstrMsg), "ラベルコード : 11 を新規登録しました。"))
            ' Row 2 had no LMOJI, so 0 is stored for it. The Z and the name from the header fields
            ' appear on both rows: 1:3:BBBB:Z:新しいラベル and 2:0:SSSSSS:Z:新しいラベル.
            Assert.Equal("1:3:BBBB:Z:新しいラベル,2:0:SSSSSS:Z:新しいラベル",
                         DB.読む("SELECT LFILDNO || ':' || LMOJI || ':' || LDATA || ':' || FUGO0 || ':' || NM FROM LBCNT WHERE CD = 11 ORDER BY LFILDNO"))

            '途中の行が入らなければ、最後の行が入っても失敗と出す
            g.新規コード(11)
            g.Ui(Sub()
                     grid(0, "LFILDNO").Value = "1" : grid(0, "LDATA").Value = "AAA"
                     ' The middle row gets 41 characters of data, while rows 1 and 3 stay short.
                     grid(1, "LFILDNO").Value = "2" : grid(1, "LDATA").Value = New String("B"c, 41)
                     grid(2, "LFILDNO").Value = "3" : grid(2, "LDATA").Value = "CCC"
                 End Sub)
            g.非同期(Sub() g.キー(Keys.F12))
            g.メッセージ("Yes")
            ' The second box is the failure message, answered with the default OK.
            Assert.Equal("ラベルコード : 11 の登録(削除)に失敗しました。", g.メッセージ())
        End Using
    End Sub

    <Fact>
    Public Sub 照会_登録済みコードは見出しと全明細を表示しフリーから変更になる()
        Using g As New 画面
            DB.ラベル登録(12, "AAA", "BBB")
            g.Ui(Sub() g.入力("txtラベルコード", "12"))

            Dim grid As Object = g.部品(Of Object)("mrsLBCNT")
            Assert.Equal("変更処理", g.文字("lbl処理区分"))
            Assert.Equal("ラベル12", g.文字("txtラベル名称"))
            Assert.Equal("A", g.文字("txt０"))
            Assert.Equal("1:AAA,2:BBB", g.Ui(Function() grid(0, "LFILDNO").Text & ":" & grid(0, "LDATA").Text & "," &
                                                       grid(1, "LFILDNO").Text & ":" & grid(1, "LDATA").Text))
        End Using
    End Sub

    <Fact>
    Public Sub 変更_見出しと明細を直し行を足して実行すると更新と追加をする()
        Using g As New 画面
            DB.ラベル登録(12, "AAA", "BBB")
            g.Ui(Sub() g.入力("txtラベルコード", "12"))

            Dim grid As Object = g.部品(Of Object)("mrsLBCNT")
            g.Ui(Sub()
                     g.部品(Of Control)("txtラベル名称").Text = "変更後"
                     grid(1, "LDATA").Value = "CCC"
                     ' Row index 2 is a new third row, so saving must update two rows and add one.
                     grid(2, "LFILDNO").Value = "3" : grid(2, "LDATA").Value = "DDD"
                 End Sub)
            g.非同期(Sub() g.キー(Keys.F12))
            Assert.Contains("変更登録処理", g.メッセージ("Yes"))

            Assert.Equal("ラベルコード : 12 を変更登録しました。", g.後(Function() CStr(g.部品(Of Object)("CntFP").mcntFPstrMsg), "ラベルコード : 12 を変更登録しました。"))
            ' The new name appears on all three rows, including row 1, whose data was left
            ' unchanged.
            Assert.Equal("1:変更後:AAA,2:変更後:CCC,3:変更後:DDD",
                         DB.読む("SELECT LFILDNO || ':' || NM || ':' || LDATA FROM LBCNT WHERE CD = 12 ORDER BY LFILDNO"))

            '番号 0 の行は前の登録の行を持ち込まない
            DB.ラベル登録(13, "EEE")
            g.Ui(Sub() g.入力("txtラベルコード", "13"))
            g.Ui(Sub() grid(0, "LFILDNO").Value = "0")
            g.非同期(Sub() g.キー(Keys.F12))
            g.メッセージ("Yes")
            Assert.Equal("ラベルコード : 13 を変更登録しました。", g.後(Function() CStr(g.部品(Of Object)("CntFP").mcntFPstrMsg), "ラベルコード : 13 を変更登録しました。"))
            ' Only field 1 of code 13 is checked; it must still read EEE after saving with the
            ' first row's number set to 0.
            Assert.Equal("EEE", DB.読む("SELECT LDATA FROM LBCNT WHERE CD = 13 AND LFILDNO = 1"))

            '更新できない行があれば失敗と出す
            g.Ui(Sub() g.入力("txtラベルコード", "12"))
            ' The existing first row of code 12 gets 41 characters, and the update is expected to
            ' fail.
            g.Ui(Sub() grid(0, "LDATA").Value = New String("X"c, 41))
            g.非同期(Sub() g.キー(Keys.F12))
            g.メッセージ("Yes")
            Assert.Equal("ラベルコード : 12 の登録(削除)に失敗しました。", g.メッセージ())
        End Using
    End Sub

    <Fact>
    Public Sub 明細_キーで入れた行だけを新規で登録し変更で直して足す()
        ' Eleven columns are joined with ':', so each stored row compares as one string.
        Const 列 As String = "LFILDNO || ':' || LMOJI || ':' || LTATE || ':' || LYOKO || ':' || LKAITEN || ':' || LMOJIKAN || ':' || LTATEBAI || ':' || LYOKOBAI || ':' || LBAR || ':' || LCHECK || ':' || LDATA"
        Using g As New 画面
            g.新規コード(18)
            Dim grid As Object = g.部品(Of Object)("mrsLBCNT")
            g.Ui(Sub()
                     grid.Focus()
                     ' Row 1 is typed moving with Tab and row 2 moving with Enter. Row 3 leaves
                     ' the nine middle cells blank, and they are expected back as 0.
                     g.打つ(Keys.Tab, "1", Keys.Tab, "10", Keys.Tab, "20", Keys.Tab, "0", Keys.Tab, "1", Keys.Tab, "1", Keys.Tab, "1", Keys.Tab, "0", Keys.Tab, "0", Keys.Tab, "AAA", Keys.Tab)
                     g.打つ(Keys.Tab, "2", Keys.Enter, "11", Keys.Enter, "21", Keys.Enter, "1", Keys.Enter, "2", Keys.Enter, "2", Keys.Enter, "2", Keys.Enter, "3", Keys.Enter, "1", Keys.Enter, "BBB", Keys.Enter, Keys.Tab)
                     g.打つ(Keys.Tab, "3", Keys.Tab, Keys.Tab, Keys.Tab, Keys.Tab, Keys.Tab, Keys.Tab, Keys.Tab, Keys.Tab, Keys.Tab, "CCC")
                 End Sub)
            Assert.Equal(4, g.Ui(Function() CInt(grid.MaxMRows)))
            ' F12 also goes through 打つ here, so it follows the focused control's key path rather
            ' than the form's OnKeyDown.
            g.非同期(Sub() g.打つ(Keys.F12))
            Assert.Contains("新規登録処理", g.メッセージ("Yes"))
            Assert.Equal("ラベルコード : 18 を新規登録しました。", g.後(Function() CStr(g.部品(Of Object)("CntFP").mcntFPstrMsg), "ラベルコード : 18 を新規登録しました。"))
            Assert.Equal("1:1:10:20:0:1:1:1:0:0:AAA,2:2:11:21:1:2:2:2:3:1:BBB,3:3:0:0:0:0:0:0:0:0:CCC",
                         DB.読む("SELECT " & 列 & " FROM LBCNT WHERE CD = 18 ORDER BY LFILDNO"))

            g.Ui(Sub() g.入力("txtラベルコード", "18"))
            Assert.Equal("1:AAA,2:BBB,3:CCC", g.Ui(Function() String.Join(",", {0, 1, 2}.Select(Function(i) grid(i, "LFILDNO").Text & ":" & grid(i, "LDATA").Text))))
            g.Ui(Sub()
                     grid.Focus()
                     g.打つ(Keys.Down)
                     ' Down moves to the second row. Ten Right presses then move from the first of
                     ' the eleven columns to LDATA, where XYZ is expected to replace BBB.
                     For i As Integer = 1 To 10
                         g.打つ(Keys.Right)
                     Next
                     g.打つ("XYZ")
                     ' The remaining keys move on to a fourth row and fill it. The expected 4:4:13
                     ' followed by zeros and DDD shows where they land.
                     g.打つ(Keys.Tab, Keys.Tab, Keys.Tab, Keys.Tab, Keys.Tab, Keys.Tab, Keys.Tab, Keys.Tab, Keys.Tab, Keys.Tab, Keys.Tab, Keys.Tab, Keys.Tab, "4", Keys.Tab, "13", Keys.Enter, Keys.Enter, Keys.Enter, Keys.Enter, Keys.Enter, Keys.Enter, Keys.Enter, Keys.Enter, "DDD")
                 End Sub)
            g.非同期(Sub() g.打つ(Keys.F12))
            Assert.Contains("変更登録処理", g.メッセージ("Yes"))
            Assert.Equal("ラベルコード : 18 を変更登録しました。", g.後(Function() CStr(g.部品(Of Object)("CntFP").mcntFPstrMsg), "ラベルコード : 18 を変更登録しました。"))
            Assert.Equal("1:1:10:20:0:1:1:1:0:0:AAA,2:2:11:21:1:2:2:2:3:1:XYZ,3:3:0:0:0:0:0:0:0:0:CCC,4:4:13:0:0:0:0:0:0:0:DDD",
                         DB.読む("SELECT " & 列 & " FROM LBCNT WHERE CD = 18 ORDER BY LFILDNO"))
        End Using
    End Sub

    <Fact>
    Public Sub 削除_F8でコードを入れて実行すると全フィールドを消す()
        Using g As New 画面
            DB.ラベル登録(13, "AAA", "BBB")
            ' F8 switches to delete mode before the code is entered, which the label check
            ' confirms.
            g.Ui(Sub() g.キー(Keys.F8))
            g.Ui(Sub() g.入力("txtラベルコード", "13"))
            Assert.Equal("削除処理", g.文字("lbl処理区分"))

            g.非同期(Sub() g.キー(Keys.F12))
            Assert.Contains("削除処理", g.メッセージ("Yes"))

            Assert.Equal("ラベルコード : 13 を削除しました。", g.後(Function() CStr(g.部品(Of Object)("CntFP").mcntFPstrMsg), "ラベルコード : 13 を削除しました。"))
            Assert.Equal("0", DB.読む("SELECT COUNT(*) FROM LBCNT WHERE CD = 13"))
        End Using
    End Sub

End Class
