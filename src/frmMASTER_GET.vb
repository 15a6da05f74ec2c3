Imports Npgsql

'=============================================================================
'   マスター検索画面（gFrmMs_Get）
'   mintInMaster 14 : 担当者（TANTO）  26 : ラベルコード（LBCNT）
'   mlngInCond1_To が 0 より大きい時は mlngInCond1_From～To のコードだけ。
'   Enter・ダブルクリックで選択（mblnOutFlag, mlngOutCD, mstrOutNM）、Esc で終了。
'=============================================================================
Namespace Global.frmMASTER

    Public Class frmMASTER_GET
        Inherits System.Windows.Forms.Form

        ''' <summary>
        ''' 14 searches TANTO; any other value searches LBCNT.
        ''' </summary>
        Public mintInMaster As Integer              '検索マスター
        Public mintInKaisya As Integer              '会社コード
        Public mblnInCond1_Flag As Boolean
        Public mstrInCond1_Name As String
        Public mlngInCond1_From As Long
        Public mlngInCond1_To As Long
        Public mblnInCond2_Flag As Boolean
        Public mstrInCond2_Name As String
        Public mlngInCond2_From As Long
        Public mlngInCond2_To As Long

        Public mblnOutFlag As Boolean               '選択あり
        Public mlngOutCD As Long                    '選択コード
        Public mstrOutNM As String                  '選択名称

        Private WithEvents lvw一覧 As New ListView

        Public Sub New()
            Dim lblガイド As New Label

            ClientSize = New Size(400, 450)
            StartPosition = FormStartPosition.CenterScreen
            ' KeyPreview lets the form's KeyDown see Enter and Esc before the list handles them.
            KeyPreview = True
            lvw一覧.Dock = DockStyle.Fill
            lvw一覧.View = View.Details
            lvw一覧.FullRowSelect = True
            lvw一覧.MultiSelect = False
            lvw一覧.HideSelection = False
            lvw一覧.Columns.Add("コード", 100)
            lvw一覧.Columns.Add("名称", 270)
            lblガイド.Dock = DockStyle.Bottom
            lblガイド.Text = "Enter : 選択　　Esc : 終了"
            Controls.Add(lvw一覧)
            Controls.Add(lblガイド)
        End Sub

        Public Shadows Function ShowDialog() As DialogResult
            ' Declared with Shadows, not Overrides, so this version runs only when the call goes
            ' through a variable of this form's type.
            Return fncダイアログ表示(Me, AddressOf MyBase.ShowDialog)
        End Function

        Private Sub frmMASTER_GET_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
            Dim strSQL As String

            ' The outputs are reset on every load, so closing with Esc leaves mblnOutFlag False.
            mblnOutFlag = False
            mlngOutCD = 0
            mstrOutNM = ""
            lvw一覧.Items.Clear()

            If mintInMaster = 14 Then
                Text = "担当者検索"
                strSQL = "SELECT CD, NM FROM TANTO WHERE KAISYA = @KAISYA"
            Else
                Text = "ラベルコード検索"
                ' LBCNT holds one row per field number, so GROUP BY CD gives one line per label
                ' code, showing the smallest NM among its fields.
                strSQL = "SELECT CD, MIN(NM) AS NM FROM LBCNT WHERE KAISYA = @KAISYA"
            End If
            ' The range applies only when To is above 0: From 0 To 0 lists every code, while From
            ' 5 To 3 lists none. The range goes before GROUP BY and ORDER BY, which keeps the SQL
            ' valid.
            If mlngInCond1_To > 0 Then strSQL &= " AND CD BETWEEN @FROM AND @TO"
            If mintInMaster <> 14 Then strSQL &= " GROUP BY CD"

            Using con As NpgsqlConnection = fncDB_Open(), cmd As New NpgsqlCommand(strSQL & " ORDER BY CD", con)
                cmd.Parameters.AddWithValue("KAISYA", mintInKaisya)
                cmd.Parameters.AddWithValue("FROM", mlngInCond1_From)
                cmd.Parameters.AddWithValue("TO", mlngInCond1_To)
                Using rdr As NpgsqlDataReader = cmd.ExecuteReader()
                    Do While rdr.Read()
                        ' A NULL name shows as empty text.
                        lvw一覧.Items.Add(CStr(rdr("CD"))).SubItems.Add(Convert.ToString(rdr("NM")))
                    Loop
                End Using
            End Using

            If lvw一覧.Items.Count > 0 Then
                ' The first row is preselected, so pressing Enter at once picks it.
                lvw一覧.Items(0).Selected = True
                lvw一覧.FocusedItem = lvw一覧.Items(0)
            End If
            ActiveControl = lvw一覧
        End Sub

        Private Sub frmMASTER_GET_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
            If e.KeyCode = Keys.Enter Then
                sub選択()
            ElseIf e.KeyCode = Keys.Escape Then
                Close()
            End If
        End Sub

        Private Sub lvw一覧_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles lvw一覧.DoubleClick
            sub選択()
        End Sub

        Private Sub sub選択()
            If lvw一覧.SelectedItems.Count = 0 Then Exit Sub
            ' The code is parsed back from the text shown in the first column.
            mlngOutCD = CLng(lvw一覧.SelectedItems(0).Text)
            mstrOutNM = lvw一覧.SelectedItems(0).SubItems(1).Text
            mblnOutFlag = True
            ' Close on a modal form makes ShowDialog return Cancel even here, so callers check
            ' mblnOutFlag.
            Close()
        End Sub

    End Class

End Namespace
