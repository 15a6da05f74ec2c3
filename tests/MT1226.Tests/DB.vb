Imports Npgsql

'テスト用 : データベースの準備と読み戻し（接続は画面の設定から）
Friend Module DB

    Public Sub 実行(ByVal strSQL As String, ParamArray objValue() As Object)
        Using con As NpgsqlConnection = MT1226.modMT1226.fncDB_Open(), cmd As New NpgsqlCommand(strSQL, con)
            For i As Integer = 0 To objValue.Length - 1
                cmd.Parameters.AddWithValue("P" & i, objValue(i))
            Next
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    '１列目を行ごとに「,」で繋いで返す
    Public Function 読む(ByVal strSQL As String, ParamArray objValue() As Object) As String
        Dim lst As New List(Of String)
        Using con As NpgsqlConnection = MT1226.modMT1226.fncDB_Open(), cmd As New NpgsqlCommand(strSQL, con)
            For i As Integer = 0 To objValue.Length - 1
                cmd.Parameters.AddWithValue("P" & i, objValue(i))
            Next
            Using rdr As NpgsqlDataReader = cmd.ExecuteReader()
                Do While rdr.Read()
                    ' Only the first column is read. Convert.ToString turns a database null into
                    ' "", and no rows at all gives "" from the join.
                    lst.Add(Convert.ToString(rdr(0)))
                Loop
            End Using
        End Using
        Return String.Join(",", lst)
    End Function

    'ラベルコードを作り直す（フィールド番号ごとに名称と印字データ）
    Public Sub ラベル登録(ByVal intCd As Integer, ParamArray strData() As String)
        実行("DELETE FROM LBCNT WHERE KAISYA = 1 AND CD = @P0", intCd)
        ' Field numbers start at 1, so strData(0) becomes LFILDNO 1. The name is built as 'ラベル'
        ' followed by the code, so code 21 gives "ラベル21", which the tests check.
        For i As Integer = 0 To strData.Length - 1
            実行("INSERT INTO LBCNT (KAISYA, CD, LFILDNO, NM, LKIJYUN, LMOJI, LDATA, FUGO0, TANTO, TNMTNO, PGMID)" &
                 " VALUES (1, @P0, @P1, 'ラベル' || @P0, 1020, 1, @P2, 'A', 1, 1, 'TEST')", intCd, i + 1, strData(i))
        Next
    End Sub

End Module
