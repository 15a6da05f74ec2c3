'=============================================================================
'   ラベルコントロール一覧画面
'   条件１ : ラベルコードの範囲  条件２ : フィールド番号の範囲
'   mintInMode 0 : ラベルコードを選択（F12・ダブルクリック → mblnOutFlag, mlngOutCD）
'   mintInMode 1 : 一覧を F12 で OUT\ に CSV（Shift_JIS）出力。mblnIn有効 の項目だけ。
'=============================================================================
Namespace Global.frmLBCNT_Out

    Public Class mFrmLBCNT_OUT
        Inherits System.Windows.Forms.Form

        Public mintInMode As Integer                '0 : 選択  1 : 出力
        Public mintInMaster As Integer              '検索マスター
        Public mintInKaisya As Integer              '会社コード
        ''' <summary>
        ''' Indexed like clsLBCNT.mstrCOLUMN; only 3 to 33 are read when building the output
        ''' columns.
        ''' </summary>
        Public mblnIn有効(50) As Boolean             '出力する項目（画面の項目番号）
        Public mbln選択 As Boolean
        Public mblnInCond1_Flag As Boolean
        Public mstrInCond1_Name As String
        Public mlngInCond1_From As Long
        Public mlngInCond1_To As Long
        Public mblnInCond2_Flag As Boolean
        Public mstrInCond2_Name As String
        Public mlngInCond2_From As Long
        Public mlngInCond2_To As Long
        Public mblnInCond3_Flag As Boolean
        Public mstrInCond3_Name As String
        Public mlngInCond3_From As Long
        Public mlngInCond3_To As Long

        Public mblnOutFlag As Boolean               '選択あり
        Public mlngOutCD As Long                    '選択コード

        Private WithEvents CntFP As New Global.cntFkeyPanel86.cntFkeyPanel86
        Private WithEvents dgv一覧 As New DataGridView
        Private mobjLbcnt As New clsLBCNT
        ''' <summary>
        ''' This list fixes both the grid columns and the CSV header; each entry picks a value by
        ''' index from clsLBCNT.fnc列値.
        ''' </summary>
        Private mlst列 As New List(Of Integer)      '一覧の列（clsLBCNT.mstrCOLUMN の添字）

        ''' <summary>
        ''' These are slot numbers and also F-key numbers, because the panel always stays on page 1.
        ''' </summary>
        Const F終了 As Integer = 1
        Const F実行 As Integer = 12

        Public Sub New()
            ClientSize = New Size(800, 573)
            StartPosition = FormStartPosition.CenterScreen
            KeyPreview = True
            dgv一覧.SetBounds(0, 0, 800, 474)
            dgv一覧.ReadOnly = True
            dgv一覧.AllowUserToAddRows = False
            dgv一覧.SelectionMode = DataGridViewSelectionMode.FullRowSelect
            CntFP.SetBounds(0, 474, 796, 99)
            Controls.Add(dgv一覧)
            Controls.Add(CntFP)
        End Sub

        Public Shadows Function ShowDialog() As DialogResult
            Return fncダイアログ表示(Me, AddressOf MyBase.ShowDialog)
        End Function

        Private Sub mFrmLBCNT_OUT_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
            Dim intI As Integer

            mblnOutFlag = False
            mlngOutCD = 0
            Text = If(mintInMode = 1, "ラベルコントロール出力", "ラベルコントロール選択")

            '一覧の列 : 選択はコードと名称、出力はキーと有効な項目
            mlst列.Clear()
            If mintInMode = 1 Then
                ' Output starts with KAISYA, CD, LFILDNO, then the flagged items in index order.
                ' Example: flags 3 and 33 give KAISYA, CD, LFILDNO, NM, LDATA.
                mlst列.AddRange({1, 2, 0})
                For intI = 3 To 33
                    If mblnIn有効(intI) Then mlst列.Add(intI)
                Next
            Else
                ' CD comes first so that Cells(0) holds the code when a row is chosen.
                mlst列.AddRange({2, 3})
            End If
            dgv一覧.Rows.Clear()
            dgv一覧.Columns.Clear()
            For Each intI In mlst列
                dgv一覧.Columns.Add(clsLBCNT.mstrCOLUMN(intI), clsLBCNT.mstrCOLUMN(intI))
            Next

            With mobjLbcnt
                .mintKaisya = mintInKaisya
                ' The Long ranges are narrowed to Integer, so the values must fit in an Integer or
                ' CInt throws.
                .mintFromCd = CInt(mlngInCond1_From)
                .mintToCd = CInt(mlngInCond1_To)
                .mintFromLfildno = CInt(mlngInCond2_From)
                ' Field numbers also use BETWEEN, so From 0 To 0 only matches rows with LFILDNO 0.
                .mintToLfildno = CInt(mlngInCond2_To)
                If .fncラベルコントロール複数_get() Then
                    For intRow As Integer = 0 To UBound(.mudtLBCNT)
                        '選択はラベルコードごとに１行
                        If mintInMode = 1 OrElse intRow = 0 OrElse .mudtLBCNT(intRow).mintCD <> .mudtLBCNT(intRow - 1).mintCD Then
                            Dim objValue() As Object = clsLBCNT.fnc列値(.mudtLBCNT(intRow))
                            dgv一覧.Rows.Add(mlst列.Select(Function(intCol) objValue(intCol)).ToArray())
                        End If
                    Next
                End If
            End With

            CntFP.mcntFP_Init()
            CntFP.mcntFPintF_FUNC(F終了) = True
            CntFP.mcntFPstrL_NAME(F終了) = "F1"
            CntFP.mcntFPstrB_NAME(F終了) = "終了"
            CntFP.mcntFPcolBColor(F終了) = Color.LightCoral
            ' F12 is enabled only when the grid has rows, and the double-click path checks the
            ' same flag.
            CntFP.mcntFPintF_FUNC(F実行) = dgv一覧.Rows.Count > 0
            CntFP.mcntFPstrL_NAME(F実行) = "F12"
            CntFP.mcntFPstrB_NAME(F実行) = If(mintInMode = 1, "出力", "選択")
            CntFP.mcntFPcolBColor(F実行) = Color.WhiteSmoke
            CntFP.mcntFPcolFColor(F実行) = Color.DarkGreen
            CntFP.cntsubFP_Disp(1)
            ActiveControl = dgv一覧
        End Sub

        Private Sub mFrmLBCNT_OUT_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
            ' F1 to F12 are consecutive values in Keys, so subtracting F1 and adding 1 gives
            ' positions 1 to 12.
            If e.KeyCode >= Keys.F1 And e.KeyCode <= Keys.F12 Then
                CntFP.cntFkey_Down_Chk(e.KeyCode - Keys.F1 + 1)
            End If
        End Sub

        Private Sub dgv一覧_CellDoubleClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles dgv一覧.CellDoubleClick
            ' RowIndex -1 is the header row. In output mode a double-click does nothing.
            If mintInMode = 0 AndAlso e.RowIndex >= 0 Then CntFP.cntFkey_Down_Chk(F実行)
        End Sub

        Private Sub CntFP_cntFkey_Down(ByVal e As Integer) Handles CntFP.cntFkey_Down
            Select Case e
                Case F終了
                    Close()
                Case F実行
                    If mintInMode = 1 Then
                        subCSV出力()
                    ElseIf dgv一覧.CurrentRow IsNot Nothing Then
                        ' Cells(0) is CD because the column list for selection mode starts with
                        ' index 2.
                        mlngOutCD = CLng(dgv一覧.CurrentRow.Cells(0).Value)
                        mblnOutFlag = True
                        Close()
                    End If
            End Select
        End Sub

        '=========================================================
        ' CSV 出力（プログラムフォルダの OUT\）
        '=========================================================
        Private Sub subCSV出力()
            ' The timestamp goes down to the second; the writer is opened with append False, so
            ' two exports in the same second produce the same name and the second replaces the
            ' first.
            Dim strFile As String = gstrAPL_PATH & "\OUT\LBCNT_" & Format(Now, "yyyyMMddHHmmss") & ".csv"

            ' Nothing happens if the folder already exists.
            IO.Directory.CreateDirectory(gstrAPL_PATH & "\OUT")
            Using sw As New IO.StreamWriter(strFile, False, System.Text.Encoding.GetEncoding("Shift_JIS"))
                sw.WriteLine(String.Join(",", mlst列.Select(Function(intCol) clsLBCNT.mstrCOLUMN(intCol))))
                For Each objRow As DataGridViewRow In dgv一覧.Rows
                    ' Cells are written in grid order, and Convert.ToString turns an empty cell
                    ' into an empty field.
                    sw.WriteLine(String.Join(",", objRow.Cells.Cast(Of DataGridViewCell).Select(Function(objCell) Convert.ToString(objCell.Value))))
                Next
            End Using

            MsgBox(strFile & vbCrLf & dgv一覧.Rows.Count & " 件出力しました。", MsgBoxStyle.OkOnly, "出力")
        End Sub

    End Class

End Namespace
