Imports Npgsql

'=============================================================================
'   担当者マスター（TANTO） キー : KAISYA, CD
'=============================================================================
Public Class clsTANTO

    Public mintKAISYA As Integer
    Public mlngCD As Long
    Public mstrTANTO_Name As String         '担当者名
    Public mintLevel As Integer             '担当者レベル
    Public mintPassWord As Integer          'パスワード（0 : なし）

    '=========================================================
    ' 担当者チェック（登録済みなら True、名称・レベル・パスワードを取得）
    '=========================================================
    Public Function fncTANTO_Check() As Boolean
        ' Only the first matching row is read. On a miss the name, level and password keep their
        ' previous values, so they mean nothing when False is returned. A NULL TLEVEL or PASSWORD
        ' throws in CInt.
        Using con As NpgsqlConnection = fncDB_Open(),
              cmd As New NpgsqlCommand("SELECT NM, TLEVEL, PASSWORD FROM TANTO WHERE KAISYA = @KAISYA AND CD = @CD", con)
            cmd.Parameters.AddWithValue("KAISYA", mintKAISYA)
            cmd.Parameters.AddWithValue("CD", mlngCD)
            Using rdr As NpgsqlDataReader = cmd.ExecuteReader()
                If Not rdr.Read() Then Return False
                mstrTANTO_Name = Convert.ToString(rdr("NM"))
                mintLevel = CInt(rdr("TLEVEL"))
                mintPassWord = CInt(rdr("PASSWORD"))
            End Using
        End Using
        Return True
    End Function

End Class
