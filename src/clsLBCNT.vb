Imports Npgsql

'=============================================================================
'   ラベルコントロールマスター（LBCNT） キー : KAISYA, CD, LFILDNO
'=============================================================================
Public Class clsLBCNT

#Region " 定義型宣言 "
    ''' <summary>
    ''' One LBCNT row, keyed by KAISYA, CD and LFILDNO. TNMTNO and PGMID are not in mstrCOLUMN;
    ''' subTanto設定 writes them separately.
    ''' </summary>
    Public Structure LBCNT
        Public mintKAISYA As Integer        '会社コード
        Public mintCD As Integer            'ラベルコード
        Public mintLFILDNO As Integer       'フィールド番号
        Public mstrNM As String             'ラベル名称
        Public mintLFLG1 As Integer         'フラグ１
        Public mintLFLG2 As Integer         'フラグ２
        Public mintLFLG3 As Integer         'フラグ３
        Public mstrFUGO0 As String          '符号０～９
        Public mstrFUGO1 As String
        Public mstrFUGO2 As String
        Public mstrFUGO3 As String
        Public mstrFUGO4 As String
        Public mstrFUGO5 As String
        Public mstrFUGO6 As String
        Public mstrFUGO7 As String
        Public mstrFUGO8 As String
        Public mstrFUGO9 As String
        Public mintLSIZE As Integer         '縦サイズ
        Public mintLKIJYUN As Integer       '基準位置
        Public mintLSYU1 As Integer         '用紙種類
        Public mintLSYU2 As Integer         'センサー
        Public mintLSYU3 As Integer         'カット動作
        Public mintLCAT As Integer          '排出カット
        Public mintLMOJI As Integer         '文字種
        Public mintLTATE As Integer         '縦位置
        Public mintLYOKO As Integer         '横位置
        Public mintLKAITEN As Integer       '回転
        Public mintLMOJIKAN As Integer      '文字間
        Public mintLTATEBAI As Integer      '縦倍
        Public mintLYOKOBAI As Integer      '横倍
        Public mintLBAR As Integer          'バー高
        Public mintLCHECK As Integer        'チェック
        Public mintLDATNO As Integer        'データ番号
        Public mstrLDATA As String          '印字データ
        Public mintTNMTNO As Integer        '端末番号
        Public mstrPGMID As String          'プログラムID
    End Structure
#End Region

#Region " 変数 "
    ''' <summary>
    ''' Company and the inclusive code and field-number ranges; only fncラベルコントロール複数_get reads these.
    ''' </summary>
    Public mintKaisya As Integer
    Public mintFromCd As Integer
    Public mintToCd As Integer
    Public mintFromLfildno As Integer
    Public mintToLfildno As Integer
    ''' <summary>
    ''' Written to the TANTO column on insert and update; it is never read back from a row.
    ''' </summary>
    Public mlngTANTO As Long                '担当者
    ''' <summary>
    ''' Indexed like mstrCOLUMN. fncラベルコントロール_変更 only looks at 3 to 33, so the key columns 0 to 2
    ''' are never updated.
    ''' </summary>
    Public mbln有効(50) As Boolean          '変更する項目（画面の項目番号）
    ''' <summary>
    ''' Starts with one empty element, so element 0 exists before any read. All single-row methods
    ''' work on element 0, and fncラベルコントロール複数_get replaces the whole array.
    ''' </summary>
    Public mudtLBCNT(0) As LBCNT

    ''' <summary>
    ''' 列名。添字は画面の項目番号（0 はフィールド番号）。
    ''' </summary>
    Friend Shared ReadOnly mstrCOLUMN() As String = {"LFILDNO", "KAISYA", "CD", "NM", "LFLG1", "LFLG2", "LFLG3",
        "FUGO0", "FUGO1", "FUGO2", "FUGO3", "FUGO4", "FUGO5", "FUGO6", "FUGO7", "FUGO8", "FUGO9",
        "LSIZE", "LKIJYUN", "LSYU1", "LSYU2", "LSYU3", "LCAT",
        "LMOJI", "LTATE", "LYOKO", "LKAITEN", "LMOJIKAN", "LTATEBAI", "LYOKOBAI", "LBAR", "LCHECK", "LDATNO", "LDATA"}
#End Region

    '=========================================================
    ' 列の値（mstrCOLUMN と同じ並び）
    '=========================================================
    Friend Shared Function fnc列値(ByVal udt As LBCNT) As Object()
        With udt
            ' The order must match mstrCOLUMN entry by entry, because insert, update and the list
            ' screen pair names with values by index: 34 entries, from 0 LFILDNO, 1 KAISYA, 2 CD,
            ' 3 NM through 33 LDATA. A new column has to go into both arrays at the same position.
            Return New Object() { .mintLFILDNO, .mintKAISYA, .mintCD, .mstrNM, .mintLFLG1, .mintLFLG2, .mintLFLG3,
                .mstrFUGO0, .mstrFUGO1, .mstrFUGO2, .mstrFUGO3, .mstrFUGO4, .mstrFUGO5, .mstrFUGO6, .mstrFUGO7, .mstrFUGO8, .mstrFUGO9,
                .mintLSIZE, .mintLKIJYUN, .mintLSYU1, .mintLSYU2, .mintLSYU3, .mintLCAT,
                .mintLMOJI, .mintLTATE, .mintLYOKO, .mintLKAITEN, .mintLMOJIKAN, .mintLTATEBAI, .mintLYOKOBAI, .mintLBAR, .mintLCHECK, .mintLDATNO, .mstrLDATA}
        End With
    End Function

    ''' <summary>
    ''' Columns are read by name. CInt on a NULL integer column throws, while Convert.ToString turns
    ''' a NULL text column into an empty string.
    ''' </summary>
    Private Shared Function fnc行読込(ByVal rdr As NpgsqlDataReader) As LBCNT
        Dim udt As New LBCNT
        With udt
            .mintKAISYA = CInt(rdr("KAISYA"))
            .mintCD = CInt(rdr("CD"))
            .mintLFILDNO = CInt(rdr("LFILDNO"))
            .mstrNM = Convert.ToString(rdr("NM"))
            .mintLFLG1 = CInt(rdr("LFLG1"))
            .mintLFLG2 = CInt(rdr("LFLG2"))
            .mintLFLG3 = CInt(rdr("LFLG3"))
            .mstrFUGO0 = Convert.ToString(rdr("FUGO0"))
            .mstrFUGO1 = Convert.ToString(rdr("FUGO1"))
            .mstrFUGO2 = Convert.ToString(rdr("FUGO2"))
            .mstrFUGO3 = Convert.ToString(rdr("FUGO3"))
            .mstrFUGO4 = Convert.ToString(rdr("FUGO4"))
            .mstrFUGO5 = Convert.ToString(rdr("FUGO5"))
            .mstrFUGO6 = Convert.ToString(rdr("FUGO6"))
            .mstrFUGO7 = Convert.ToString(rdr("FUGO7"))
            .mstrFUGO8 = Convert.ToString(rdr("FUGO8"))
            .mstrFUGO9 = Convert.ToString(rdr("FUGO9"))
            .mintLSIZE = CInt(rdr("LSIZE"))
            .mintLKIJYUN = CInt(rdr("LKIJYUN"))
            .mintLSYU1 = CInt(rdr("LSYU1"))
            .mintLSYU2 = CInt(rdr("LSYU2"))
            .mintLSYU3 = CInt(rdr("LSYU3"))
            .mintLCAT = CInt(rdr("LCAT"))
            .mintLMOJI = CInt(rdr("LMOJI"))
            .mintLTATE = CInt(rdr("LTATE"))
            .mintLYOKO = CInt(rdr("LYOKO"))
            .mintLKAITEN = CInt(rdr("LKAITEN"))
            .mintLMOJIKAN = CInt(rdr("LMOJIKAN"))
            .mintLTATEBAI = CInt(rdr("LTATEBAI"))
            .mintLYOKOBAI = CInt(rdr("LYOKOBAI"))
            .mintLBAR = CInt(rdr("LBAR"))
            .mintLCHECK = CInt(rdr("LCHECK"))
            .mintLDATNO = CInt(rdr("LDATNO"))
            .mstrLDATA = Convert.ToString(rdr("LDATA"))
            ' Read here even though mstrCOLUMN leaves them out, so after a read then update the
            ' row keeps its terminal number and program ID unless the caller changes them.
            .mintTNMTNO = CInt(rdr("TNMTNO"))
            .mstrPGMID = Convert.ToString(rdr("PGMID"))
        End With
        Return udt
    End Function

    '=========================================================
    ' 複数件取得（コード・フィールド番号の範囲）
    '=========================================================
    Public Function fncラベルコントロール複数_get() As Boolean
        ' A list is used because the row count is not known until the reader is finished.
        Dim lstData As New List(Of LBCNT)

        ' The Using block disposes the reader, command and connection even when a query throws.
        Using con As NpgsqlConnection = fncDB_Open(),
              cmd As New NpgsqlCommand("SELECT * FROM LBCNT WHERE KAISYA = @KAISYA" &
                                       " AND CD BETWEEN @FROMCD AND @TOCD AND LFILDNO BETWEEN @FROMNO AND @TONO" &
                                       " ORDER BY CD, LFILDNO", con)
            ' BETWEEN is inclusive at both ends, so a From above To matches nothing. ORDER BY CD,
            ' LFILDNO keeps each code's fields together, and the list screen relies on that when
            ' it shows one row per code.
            cmd.Parameters.AddWithValue("KAISYA", mintKaisya)
            cmd.Parameters.AddWithValue("FROMCD", mintFromCd)
            cmd.Parameters.AddWithValue("TOCD", mintToCd)
            cmd.Parameters.AddWithValue("FROMNO", mintFromLfildno)
            cmd.Parameters.AddWithValue("TONO", mintToLfildno)
            Using rdr As NpgsqlDataReader = cmd.ExecuteReader()
                Do While rdr.Read()
                    lstData.Add(fnc行読込(rdr))
                Loop
            End Using
        End Using

        ' When no rows are found, mudtLBCNT is left as it was, not emptied.
        If lstData.Count = 0 Then Return False
        mudtLBCNT = lstData.ToArray()
        Return True
    End Function

    '=========================================================
    ' １件取得（mudtLBCNT(0) のキー）
    '=========================================================
    Public Function fncラベルコントロール_get() As Boolean
        Using con As NpgsqlConnection = fncDB_Open(),
              cmd As New NpgsqlCommand("SELECT * FROM LBCNT WHERE KAISYA = @KAISYA AND CD = @CD AND LFILDNO = @LFILDNO", con)
            ' The key is taken from mudtLBCNT(0), so the caller sets KAISYA, CD and LFILDNO there
            ' first.
            subキー設定(cmd)
            Using rdr As NpgsqlDataReader = cmd.ExecuteReader()
                ' On a miss, element 0 is left unchanged; returning inside Using still disposes
                ' everything.
                If Not rdr.Read() Then Return False
                mudtLBCNT(0) = fnc行読込(rdr)
            End Using
        End Using
        Return True
    End Function

    Public Sub subラベルコントロール_Clear_All()
        ' Numbers go back to 0 and strings to Nothing; the insert later sends those Nothing
        ' strings as NULL.
        mudtLBCNT(0) = New LBCNT
    End Sub

    '=========================================================
    ' 新規登録（mudtLBCNT(0)）
    '=========================================================
    Public Function fncラベルコントロール_新規() As Boolean
        Dim objValue() As Object = fnc列値(mudtLBCNT(0))
        ' Column names come from mstrCOLUMN followed by TANTO, TNMTNO and PGMID. The loop below
        ' adds @P0 to @P33 in the same order, so the i-th name lines up with objValue(i).
        Dim strSQL As String = "INSERT INTO LBCNT (" & String.Join(", ", mstrCOLUMN) & ", TANTO, TNMTNO, PGMID) VALUES ("
        Dim i As Integer

        Using con As NpgsqlConnection = fncDB_Open(), cmd As New NpgsqlCommand()
            For i = 0 To mstrCOLUMN.Length - 1
                strSQL &= "@P" & i & ", "
                ' Boxed integers are never Nothing, so only string fields can become DBNull. For
                ' example, NM after subラベルコントロール_Clear_All is stored as NULL.
                cmd.Parameters.AddWithValue("P" & i, If(objValue(i), DBNull.Value))
            Next
            ' Each loop placeholder ends in ", ", so the three fixed placeholders follow without a
            ' stray comma.
            cmd.CommandText = strSQL & "@TANTO, @TNMTNO, @PGMID)"
            cmd.Connection = con
            subTanto設定(cmd)
            ' True when a row was inserted. A database error raised as NpgsqlException, such as a
            ' duplicate key, comes back as False instead of an exception.
            Return fnc実行(cmd)
        End Using
    End Function

    '=========================================================
    ' 変更（mbln有効 の項目だけ）
    '=========================================================
    Public Function fncラベルコントロール_変更() As Boolean
        Dim objValue() As Object = fnc列値(mudtLBCNT(0))
        Dim strSQL As String = "UPDATE LBCNT SET "
        Dim i As Integer

        Using con As NpgsqlConnection = fncDB_Open(), cmd As New NpgsqlCommand()
            ' Only items flagged in mbln有効 are set. Example: flags 3 and 33 give "SET NM = @P3,
            ' LDATA = @P33, TANTO = ...". With no flags set, only TANTO, TNMTNO and PGMID change.
            For i = 3 To 33
                If mbln有効(i) Then
                    strSQL &= mstrCOLUMN(i) & " = @P" & i & ", "
                    cmd.Parameters.AddWithValue("P" & i, If(objValue(i), DBNull.Value))
                End If
            Next
            cmd.CommandText = strSQL & "TANTO = @TANTO, TNMTNO = @TNMTNO, PGMID = @PGMID" &
                              " WHERE KAISYA = @KAISYA AND CD = @CD AND LFILDNO = @LFILDNO"
            cmd.Connection = con
            ' The key parameters use their own names, so they cannot clash with the numbered @P
            ' values.
            subキー設定(cmd)
            subTanto設定(cmd)
            Return fnc実行(cmd)
        End Using
    End Function

    '=========================================================
    ' 削除（会社・ラベルコードの全フィールド）
    '=========================================================
    Public Function fncラベルコントロール_削除() As Boolean
        ' Only KAISYA and CD are used, so every field number of the label code is removed, and the
        ' LFILDNO in element 0 is ignored.
        Using con As NpgsqlConnection = fncDB_Open(),
              cmd As New NpgsqlCommand("DELETE FROM LBCNT WHERE KAISYA = @KAISYA AND CD = @CD", con)
            cmd.Parameters.AddWithValue("KAISYA", mudtLBCNT(0).mintKAISYA)
            cmd.Parameters.AddWithValue("CD", mudtLBCNT(0).mintCD)
            ' A code with no rows returns False, the same as a database error.
            Return fnc実行(cmd)
        End Using
    End Function

    Private Sub subキー設定(ByVal cmd As NpgsqlCommand)
        cmd.Parameters.AddWithValue("KAISYA", mudtLBCNT(0).mintKAISYA)
        cmd.Parameters.AddWithValue("CD", mudtLBCNT(0).mintCD)
        cmd.Parameters.AddWithValue("LFILDNO", mudtLBCNT(0).mintLFILDNO)
    End Sub

    Private Sub subTanto設定(ByVal cmd As NpgsqlCommand)
        cmd.Parameters.AddWithValue("TANTO", mlngTANTO)
        cmd.Parameters.AddWithValue("TNMTNO", mudtLBCNT(0).mintTNMTNO)
        ' A Nothing PGMID is sent as an empty string, not NULL, unlike the string columns set
        ' through @P values.
        cmd.Parameters.AddWithValue("PGMID", If(mudtLBCNT(0).mstrPGMID, ""))
    End Sub

    '更新系の実行（対象行があれば True、失敗は False）
    Private Function fnc実行(ByVal cmd As NpgsqlCommand) As Boolean
        Try
            ' Requiring more than zero rows makes an update or delete that matches no key report
            ' False. Exceptions other than NpgsqlException still propagate.
            Return cmd.ExecuteNonQuery() > 0
        Catch ex As NpgsqlException
            Return False
        End Try
    End Function

End Class
