' Handles the save side of a label-control maintenance form: it verifies the operator code typed
' in the header, copies the grid's field rows into a saved array, and then inserts, updates or
' deletes the label record through gobjLbcnt according to mint処理区分. sub実行処理 drives the save. It
' asks for confirmation, probes whether the label already exists, and then calls the per-row
' insert or update functions. Those functions read the saved row chosen by the shared counters
' mint新規登録 or mint変更登録, so mudtLBCNT_Taihi_Data must already hold the grid rows from subデータ退避処理.
' The grid event handlers fill in field numbers as row index plus one and drop non-first rows
' whose other columns are all zero or empty.
Imports NnsTextBox.NnsTextBox
Imports GrapeCity.Win.ElTabelle

Partial Public Class mFrmMT1226
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Mode value for deletion, compared with mint処理区分 alongside 新規 and 変更 in sub実行処理 and in the
    ''' grid LeaveCell handler.
    ''' </summary>
    Private Const 削除 As Integer = 3

#Region " 定義型宣言 "
    ''' <summary>
    ''' One grid row as saved by subデータ退避処理. Each member holds the value of the grid column with the
    ''' matching name. A row whose LFILDNO is not above zero stays as an all-default Data: zeros and
    ''' a Nothing string.
    ''' </summary>
    Private Structure Data  '   LBCNT連想配列 マルチレコードデータ構造体
        Public mintFILDNO As Integer
        Public mintLMOJI As Integer
        Public mintLTATE As Integer
        Public mintLYOKO As Integer
        Public mintLKAITEN As Integer
        Public mintLMOJIKAN As Integer
        Public mintLTATEBAI As Integer
        Public mintLYOKOBAI As Integer
        Public mintLBAR As Integer
        Public mintLCHECK As Integer
        Public mintLDATNO As Integer
        Public mstrLDATA As String
    End Structure

    '--------------------------------------------------------------------
    ' XMLへ書き込むための構造体
    '--------------------------------------------------------------------
    Public Structure XmlData
        ''' <summary>
        ''' Every member is a String, so header values that are integers elsewhere, such as the
        ''' flags and sizes, are held as text here.
        ''' </summary>
        Public Xml名称 As String
        Public Xml会社コード As String
        Public Xmlラベルコード As String
        Public Xmlラベル名称 As String
        Public Xmlフラグ1 As String
        Public Xmlフラグ2 As String
        Public Xmlフラグ3 As String
        Public Xml0 As String
        Public Xml1 As String
        Public Xml2 As String
        Public Xml3 As String
        Public Xml4 As String
        Public Xml5 As String
        Public Xml6 As String
        Public Xml7 As String
        Public Xml8 As String
        Public Xml9 As String
        Public Xml縦サイ As String
        Public Xml基準位 As String
        Public Xml用紙種 As String
        Public Xmlセン As String
        Public Xmlカット動作 As String
        Public Xml排出カット As String
    End Structure

    Public Structure 項目
        Public mstrName As String
        Public mintLevel As Integer
        Public mintTag As Integer
        Public mintLine As Integer
        Public mintPos1 As Integer
        Public mintPos2 As Integer
        Public mintPos3 As Integer
        Public mintPos4 As Integer
        Public mintIndex As Integer
        Public mintTabStop As Integer
        Public mintHome As Integer
        Public mstrNewSet As String
        Public mstrMemo1 As String
        Public mstrMemo2 As String
    End Structure

#End Region '定義型宣言

#Region " 定数宣言 "

#End Region '定数宣言

#Region " 担当者チェック (KeyCode F13) "

    '************************************************************************************************
    '*　機能：　担当者チェック     
    '************************************************************************************************
    Private Sub subTANTO_Get(ByVal blnCheck As Boolean)

        ' The error flag is raised first and cleared only in subTANTO_OK, so every path that does
        ' not end in an accepted operator leaves it True, including the cancelled path.
        mblnERR_On = True

        If mblnChk_Cancel = False Then
            Dim blnJyoutai As Boolean
            Dim lngTANTO_CD As Long

            ' The operator code is read from header slot 8; slot 9 later receives either the
            ' operator's name or the not-registered text.
            lngTANTO_CD = CntHP.mcntHP_NAME(8)

            With gobjTanto
                .mintKAISYA = gintIni会社
                .mlngCD = lngTANTO_CD
                blnJyoutai = .fncTANTO_Check
            End With

            If blnJyoutai = True Then

                ' With blnCheck False the password step is skipped entirely; with blnCheck True, a
                ' stored password of 0 also means no prompt.
                If blnCheck = False Then
                    Call subTANTO_OK(lngTANTO_CD)
                Else
                    If gobjTanto.mintPassWord = 0 Then
                        Call subTANTO_OK(lngTANTO_CD)
                    Else
                        ' Modal dialog; the entered number is read back from
                        ' gobjPassWord.mintPassWord and must equal the operator's stored number
                        ' exactly.
                        gobjPassWord.ShowDialog()

                        If gobjTanto.mintPassWord = gobjPassWord.mintPassWord Then
                            Call subTANTO_OK(lngTANTO_CD)
                        Else
                            MsgBox("パスワードが違います。担当者入力できません")
                            mblnERR_On = True
                            Call subHome_Key_Down(0)
                        End If
                    End If
                End If
            Else
                CntHP.mcntHP_NAME(9) = "担当者未登録"
                mblnERR_On = True
                ' An unknown operator code shows the not-registered text in the name slot and
                ' sends the cursor back through subHome_Key_Down(0), as a wrong password does.
                Call subHome_Key_Down(0)
            End If
        End If

        ' The header is redisplayed on every path, so slot 8 and slot 9 changes become visible.
        CntHP.mcntHP_Disp()

        ' The cancel flag is one-shot: it is cleared after each call, so it suppresses only a
        ' single check.
        mblnChk_Cancel = False

    End Sub

    Private Sub subTANTO_OK(ByVal lngTANTO As Long)

        ' The code is written back zero-padded to six digits, e.g. 42 becomes "000042".
        CntHP.mcntHP_NAME(8) = Format(lngTANTO, "000000")
        CntHP.mcntHP_NAME(9) = gobjTanto.mstrTANTO_Name

        ' glngIni担当者 is later copied into gobjLbcnt.mlngTANTO by the insert, update and delete
        ' functions.
        glngIni担当者 = lngTANTO
        gintIni担当Level = gobjTanto.mintLevel
        mblnERR_On = False

        ' If the name box is disabled, focus moves to the next tab-stop control after it.
        If txtラベル名称.Enabled = True Then
            txtラベル名称.Focus()
        Else
            Me.SelectNextControl(txtラベル名称, True, True, True, True)
        End If

        ' Screen items are set up only once an operator has been accepted.
        Call sub画面項目セット処理()

    End Sub

#End Region ' 担当者チェック (KeyCode F13)

#Region " 更新系処理 "
    '************************************************************************************************
    '*　機能：　マルチデータの退避     
    '************************************************************************************************
    Private Sub subデータ退避処理()
        Dim i As Integer

        ' Row i-1 is copied at step i, so grid rows 0 to MaxMRows-2 are saved and the last grid
        ' row never is. Example: MaxMRows = 3 gives an array with upper bound 1 holding rows 0 and
        ' 1. With MaxMRows = 1 the array is never resized and keeps whatever it held before.
        For i = 0 To mrsLBCNT.MaxMRows - 1
            If i > 0 Then
                ' ReDim Preserve grows the array by one element per step and keeps the rows
                ' already copied.
                ReDim Preserve mudtLBCNT_Taihi_Data(i - 1)
                mudtLBCNT_Taihi_Data(i - 1) = New Data

                ' Rows with a field number of 0 or less keep the default Data set on the line
                ' above.
                If CInt(mrsLBCNT.Item(i - 1, "LFILDNO").Value) > 0 Then
                    mudtLBCNT_Taihi_Data(i - 1).mintFILDNO = CInt(mrsLBCNT.Item(i - 1, "LFILDNO").Value)
                    mudtLBCNT_Taihi_Data(i - 1).mintLMOJI = CInt(mrsLBCNT.Item(i - 1, "LMOJI").Value)
                    mudtLBCNT_Taihi_Data(i - 1).mintLTATE = CInt(mrsLBCNT.Item(i - 1, "LTATE").Value)
                    mudtLBCNT_Taihi_Data(i - 1).mintLYOKO = CInt(mrsLBCNT.Item(i - 1, "LYOKO").Value)
                    mudtLBCNT_Taihi_Data(i - 1).mintLKAITEN = CInt(mrsLBCNT.Item(i - 1, "LKAITEN").Value)
                    mudtLBCNT_Taihi_Data(i - 1).mintLMOJIKAN = CInt(mrsLBCNT.Item(i - 1, "LMOJIKAN").Value)
                    mudtLBCNT_Taihi_Data(i - 1).mintLTATEBAI = CInt(mrsLBCNT.Item(i - 1, "LTATEBAI").Value)
                    mudtLBCNT_Taihi_Data(i - 1).mintLYOKOBAI = CInt(mrsLBCNT.Item(i - 1, "LYOKOBAI").Value)
                    mudtLBCNT_Taihi_Data(i - 1).mintLBAR = CInt(mrsLBCNT.Item(i - 1, "LBAR").Value)
                    mudtLBCNT_Taihi_Data(i - 1).mintLCHECK = CInt(mrsLBCNT.Item(i - 1, "LCHECK").Value)
                    mudtLBCNT_Taihi_Data(i - 1).mintLDATNO = CInt(mrsLBCNT.Item(i - 1, "LFILDNO").Value)
                    mudtLBCNT_Taihi_Data(i - 1).mstrLDATA = CStr(mrsLBCNT.Item(i - 1, "LDATA").Value)
                End If

            End If
        Next

    End Sub

    '************************************************************************************************
    '*　機能：　処理実行　　
    '************************************************************************************************
    Private Sub sub実行処理()
        Dim blnTourokuSonzai As Boolean
        Dim blnTouroku As Boolean = True

        Dim strTorokuMSG As String = ""  '   処理区分不明（プロ異常事態）
        ' The confirmation dialog appears only when gblnIni実行chk is True; otherwise the save
        ' proceeds without asking.
        If gblnIni実行chk = False Then
        Else
            '***************************************************************
            If mint処理区分 = 新規 Then    'insert処理
                strTorokuMSG = "　新規登録処理　を実行してもいいですか？　"
            ElseIf mint処理区分 = 変更 Then    'update処理
                strTorokuMSG = "　変更登録処理　を実行してもいいですか？　"
            ElseIf mint処理区分 = 削除 Then    'delete処理
                strTorokuMSG = "　削除処理　を実行してもいいですか？　"
            End If

            ' If mint処理区分 matches none of the three modes, the dialog shows an empty message.
            Dim result As DialogResult =
                MessageBox.Show(strTorokuMSG,
                                "確認",
                                MessageBoxButtons.YesNo)

            ' Answering No returns before any database call.
            If result = DialogResult.No Then
                Exit Sub
            End If
        End If
        '********************************************************************

        ReDim gobjLbcnt.mudtLBCNT(0)    '   必要な初期値を突っ込む

        ' The existence probe uses company, label code and field number 1, so whether the label
        ' exists is judged by field 1 alone.
        With gobjLbcnt
            .mudtLBCNT(0).mintKAISYA = gintIni会社
            .mudtLBCNT(0).mintCD = mintCd
            .mudtLBCNT(0).mintLFILDNO = 1   'get用のIDNO
            blnTourokuSonzai = gobjLbcnt.fncラベルコントロール_get
        End With

        ' New registration requires the label to be absent. Update and delete require it to be
        ' present, as the branch that follows the new-registration block shows.
        If mint処理区分 = 新規 Then
            If blnTourokuSonzai = True Then
                MsgBox("すでに登録されています。" & vbCrLf & vbCrLf & _
                       "メンテナンス中に他で登録されたと思われます。", MsgBoxStyle.OkOnly, "警告")
                blnTouroku = False
            Else
                ' MaxMRows greater than 1 means subデータ退避処理 saved at least one row, so UBound below
                ' is valid.
                If mrsLBCNT.MaxMRows > 1 Then
                    ' mint新規登録 is the loop counter and also tells fnc新規登録処理 which saved row to
                    ' write. A row that fails leaves blnTouroku False for the final message.
                    For mint新規登録 = 0 To UBound(mudtLBCNT_Taihi_Data)
                        blnTouroku = fnc新規登録処理() And blnTouroku
                    Next
                Else
                    MsgBox("フィールド番号が登録されていません。" & vbCrLf & vbCrLf, MsgBoxStyle.OkOnly, "警告")
                    blnTouroku = False
                End If
            End If

        ElseIf blnTourokuSonzai = False Then
            ' Reached for update or delete when the probe found nothing, so neither the per-row
            ' loop nor the delete call runs.
            MsgBox("まだ登録されていません。" & vbCrLf & vbCrLf & _
                    "メンテナンス中に他で削除されたと思われます。", MsgBoxStyle.OkOnly, "警告")
            blnTouroku = False

        ElseIf mint処理区分 = 変更 Then
            mrsLBCNT.AllowUserToAddMRows = True

            ' Each saved row is looked up by its own field number. Example: saved field numbers 1,
            ' 2 and 3 with only 1 and 2 in the database give two updates and one insert.
            For mint変更登録 = 0 To UBound(mudtLBCNT_Taihi_Data)
                With gobjLbcnt
                    .mudtLBCNT(0).mintKAISYA = gintIni会社
                    .mudtLBCNT(0).mintCD = mintCd
                    .mudtLBCNT(0).mintLFILDNO = mudtLBCNT_Taihi_Data(mint変更登録).mintFILDNO
                    blnTourokuSonzai = gobjLbcnt.fncラベルコントロール_get
                End With

                If blnTourokuSonzai = True Then
                    blnTouroku = fnc変更処理() And blnTouroku
                Else
                    ' fnc新規登録処理 takes its row index from mint新規登録, so the update counter is copied
                    ' into it before the call.
                    mint新規登録 = mint変更登録
                    blnTouroku = fnc新規登録処理() And blnTouroku
                End If

            Next

        Else
            ' Delete is a single call with no per-row loop.
            blnTouroku = fnc削除処理()
        End If

        ' The success message appears only if every row succeeded. A single failed row shows the
        ' failure box, although earlier rows have already been passed to the insert or update
        ' calls.
        If blnTouroku = True Then
            If mint処理区分 = 新規 Then
                CntFP.mcntFPstrMsg = "ラベルコード : " & mintCd & " を新規登録しました。"
            ElseIf mint処理区分 = 変更 Then
                CntFP.mcntFPstrMsg = "ラベルコード : " & mintCd & " を変更登録しました。"
            ElseIf mint処理区分 = 削除 Then
                CntFP.mcntFPstrMsg = "ラベルコード : " & mintCd & " を削除しました。"
            End If
            ' The text assigned to CntFP.mcntFPstrMsg above is then displayed through
            ' cntsubFP_Disp(5).
            CntFP.cntsubFP_Disp(5)
        Else
            MsgBox("ラベルコード : " & mintCd & " の登録(削除)に失敗しました。")
        End If

    End Sub

    '---------------------------------------------------------------------------
    '   機能：  新規登録処理　
    '   説明：  処理区分が新規登録時の処理
    '---------------------------------------------------------------------------
    Private Function fnc新規登録処理() As Boolean

        With gobjLbcnt

            ' Cleared first, so nothing from the existence probe or a previous row carries into
            ' this insert.
            .subラベルコントロール_Clear_All()  'テーブル全体初期化
            .mlngTANTO = glngIni担当者

            .mudtLBCNT(0).mintKAISYA = gintIni会社
            .mudtLBCNT(0).mintCD = mintCd

            ' Header fields are copied only where the form's own mbln有効 entry is True: 3 is the
            ' name, 4–6 the flags, 7–16 the symbols 0–9, and 17–22 size through cut. CInt throws
            ' on empty or non-numeric text, so enabled numeric boxes must hold a number.
            If mbln有効(3) = True Then .mudtLBCNT(0).mstrNM = txtラベル名称.Text.Trim
            If mbln有効(4) = True Then .mudtLBCNT(0).mintLFLG1 = CInt(txtフラグ１.Text.Trim)
            If mbln有効(5) = True Then .mudtLBCNT(0).mintLFLG2 = CInt(txtフラグ２.Text.Trim)
            If mbln有効(6) = True Then .mudtLBCNT(0).mintLFLG3 = CInt(txtフラグ３.Text.Trim)
            If mbln有効(7) = True Then .mudtLBCNT(0).mstrFUGO0 = txt０.Text.Trim
            If mbln有効(8) = True Then .mudtLBCNT(0).mstrFUGO1 = txt１.Text.Trim
            If mbln有効(9) = True Then .mudtLBCNT(0).mstrFUGO2 = txt２.Text.Trim
            If mbln有効(10) = True Then .mudtLBCNT(0).mstrFUGO3 = txt３.Text.Trim
            If mbln有効(11) = True Then .mudtLBCNT(0).mstrFUGO4 = txt４.Text.Trim
            If mbln有効(12) = True Then .mudtLBCNT(0).mstrFUGO5 = txt５.Text.Trim
            If mbln有効(13) = True Then .mudtLBCNT(0).mstrFUGO6 = txt６.Text.Trim
            If mbln有効(14) = True Then .mudtLBCNT(0).mstrFUGO7 = txt７.Text.Trim
            If mbln有効(15) = True Then .mudtLBCNT(0).mstrFUGO8 = txt８.Text.Trim
            If mbln有効(16) = True Then .mudtLBCNT(0).mstrFUGO9 = txt９.Text.Trim
            If mbln有効(17) = True Then .mudtLBCNT(0).mintLSIZE = CInt(txt縦サイ.Text.Trim)
            If mbln有効(18) = True Then .mudtLBCNT(0).mintLKIJYUN = CInt(txt基準位.Text.Trim)
            If mbln有効(19) = True Then .mudtLBCNT(0).mintLSYU1 = CInt(txt用紙種.Text.Trim)
            If mbln有効(20) = True Then .mudtLBCNT(0).mintLSYU2 = CInt(txtセン.Text.Trim)
            If mbln有効(21) = True Then .mudtLBCNT(0).mintLSYU3 = CInt(txtｶｯﾄ動作.Text.Trim)
            If mbln有効(22) = True Then .mudtLBCNT(0).mintLCAT = CInt(txt排出ｶｯﾄ.Text.Trim)

            ' The grid values come from the saved row selected by mint新規登録.
            .mudtLBCNT(0).mintLFILDNO = mudtLBCNT_Taihi_Data(mint新規登録).mintFILDNO
            .mudtLBCNT(0).mintLMOJI = mudtLBCNT_Taihi_Data(mint新規登録).mintLMOJI
            .mudtLBCNT(0).mintLTATE = mudtLBCNT_Taihi_Data(mint新規登録).mintLTATE
            .mudtLBCNT(0).mintLYOKO = mudtLBCNT_Taihi_Data(mint新規登録).mintLYOKO
            .mudtLBCNT(0).mintLKAITEN = mudtLBCNT_Taihi_Data(mint新規登録).mintLKAITEN
            .mudtLBCNT(0).mintLMOJIKAN = mudtLBCNT_Taihi_Data(mint新規登録).mintLMOJIKAN
            .mudtLBCNT(0).mintLTATEBAI = mudtLBCNT_Taihi_Data(mint新規登録).mintLTATEBAI
            .mudtLBCNT(0).mintLYOKOBAI = mudtLBCNT_Taihi_Data(mint新規登録).mintLYOKOBAI
            .mudtLBCNT(0).mintLBAR = mudtLBCNT_Taihi_Data(mint新規登録).mintLBAR
            .mudtLBCNT(0).mintLCHECK = mudtLBCNT_Taihi_Data(mint新規登録).mintLCHECK
            .mudtLBCNT(0).mintLDATNO = mudtLBCNT_Taihi_Data(mint新規登録).mintLDATNO
            .mudtLBCNT(0).mstrLDATA = mudtLBCNT_Taihi_Data(mint新規登録).mstrLDATA

            ' Terminal number and program ID are stamped on every inserted row.
            .mudtLBCNT(0).mintTNMTNO = gintIni端末
            .mudtLBCNT(0).mstrPGMID = gstrPGMID

            Return .fncラベルコントロール_新規()

        End With

    End Function

    '---------------------------------------------------------------------------
    '   機能：  変更登録処理　
    '   説明：  登録内容チェック、ＤＢアクセスを行う
    '---------------------------------------------------------------------------
    Private Function fnc変更処理() As Boolean
        Dim i_idx As Integer

        ' Sets gobjLbcnt's own flags 3 through 33, 31 entries, to True on every call. The insert
        ' path instead consults the form's mbln有効 and leaves these flags as Clear_All left them.
        For i_idx = 3 To 33
            gobjLbcnt.mbln有効(i_idx) = True
        Next

        gobjLbcnt.mlngTANTO = glngIni担当者

        ' Clear_All is not called here, so any member of mudtLBCNT(0) not assigned below keeps
        ' what the probe in sub実行処理 left. Every header field is written unconditionally, with the
        ' same CInt requirement as in the insert path.
        With gobjLbcnt
            .mudtLBCNT(0).mintKAISYA = gintIni会社
            .mudtLBCNT(0).mintCD = mintCd
            .mudtLBCNT(0).mstrNM = txtラベル名称.Text.Trim
            .mudtLBCNT(0).mintLFLG1 = CInt(txtフラグ１.Text.Trim)
            .mudtLBCNT(0).mintLFLG2 = CInt(txtフラグ２.Text.Trim)
            .mudtLBCNT(0).mintLFLG3 = CInt(txtフラグ３.Text.Trim)
            .mudtLBCNT(0).mstrFUGO0 = txt０.Text.Trim
            .mudtLBCNT(0).mstrFUGO1 = txt１.Text.Trim
            .mudtLBCNT(0).mstrFUGO2 = txt２.Text.Trim
            .mudtLBCNT(0).mstrFUGO3 = txt３.Text.Trim
            .mudtLBCNT(0).mstrFUGO4 = txt４.Text.Trim
            .mudtLBCNT(0).mstrFUGO5 = txt５.Text.Trim
            .mudtLBCNT(0).mstrFUGO6 = txt６.Text.Trim
            .mudtLBCNT(0).mstrFUGO7 = txt７.Text.Trim
            .mudtLBCNT(0).mstrFUGO8 = txt８.Text.Trim
            .mudtLBCNT(0).mstrFUGO9 = txt９.Text.Trim
            .mudtLBCNT(0).mintLSIZE = CInt(txt縦サイ.Text.Trim)
            .mudtLBCNT(0).mintLKIJYUN = CInt(txt基準位.Text.Trim)
            .mudtLBCNT(0).mintLSYU1 = CInt(txt用紙種.Text.Trim)
            .mudtLBCNT(0).mintLSYU2 = CInt(txtセン.Text.Trim)
            .mudtLBCNT(0).mintLSYU3 = CInt(txtｶｯﾄ動作.Text.Trim)
            .mudtLBCNT(0).mintLCAT = CInt(txt排出ｶｯﾄ.Text.Trim)

            ' The grid values come from the saved row selected by mint変更登録, the loop counter in
            ' sub実行処理.
            .mudtLBCNT(0).mintLFILDNO = mudtLBCNT_Taihi_Data(mint変更登録).mintFILDNO
            .mudtLBCNT(0).mintLMOJI = mudtLBCNT_Taihi_Data(mint変更登録).mintLMOJI
            .mudtLBCNT(0).mintLTATE = mudtLBCNT_Taihi_Data(mint変更登録).mintLTATE
            .mudtLBCNT(0).mintLYOKO = mudtLBCNT_Taihi_Data(mint変更登録).mintLYOKO
            .mudtLBCNT(0).mintLKAITEN = mudtLBCNT_Taihi_Data(mint変更登録).mintLKAITEN
            .mudtLBCNT(0).mintLMOJIKAN = mudtLBCNT_Taihi_Data(mint変更登録).mintLMOJIKAN
            .mudtLBCNT(0).mintLTATEBAI = mudtLBCNT_Taihi_Data(mint変更登録).mintLTATEBAI
            .mudtLBCNT(0).mintLYOKOBAI = mudtLBCNT_Taihi_Data(mint変更登録).mintLYOKOBAI
            .mudtLBCNT(0).mintLBAR = mudtLBCNT_Taihi_Data(mint変更登録).mintLBAR
            .mudtLBCNT(0).mintLCHECK = mudtLBCNT_Taihi_Data(mint変更登録).mintLCHECK
            .mudtLBCNT(0).mintLDATNO = mudtLBCNT_Taihi_Data(mint変更登録).mintLDATNO
            .mudtLBCNT(0).mstrLDATA = mudtLBCNT_Taihi_Data(mint変更登録).mstrLDATA

            .mudtLBCNT(0).mintTNMTNO = gintIni端末
            .mudtLBCNT(0).mstrPGMID = gstrPGMID

            Return .fncラベルコントロール_変更()
        End With

    End Function

    '---------------------------------------------------------------------------
    '   機能：　削除処理
    '---------------------------------------------------------------------------
    Private Function fnc削除処理() As Boolean

        ' Only operator, company and label code are set before the call, so the delete receives no
        ' field number or row data.
        gobjLbcnt.mlngTANTO = glngIni担当者

        With gobjLbcnt
            .subラベルコントロール_Clear_All()
            .mudtLBCNT(0).mintKAISYA = gintIni会社
            .mudtLBCNT(0).mintCD = mintCd
        End With

        Return gobjLbcnt.fncラベルコントロール_削除()

    End Function
#End Region '更新系処理

#Region " マルチカラム制御 "
    Private Sub mrsLBCNT_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles mrsLBCNT.GotFocus
        ' On each focus, the active row's field number is overwritten with its index plus one in
        ' every mode, e.g. row index 0 gets 1.
        mrsLBCNT.AllowUserToAddMRows = True
        mrsLBCNT.Item(mrsLBCNT.ActiveMRowIndex, "LFILDNO").Value = mrsLBCNT.ActiveMRowIndex + 1
    End Sub

    Private Sub mrsLBCNT_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles mrsLBCNT.KeyDown
        ' Enter triggers two moves in this order: one column right, then one multi-row up.
        If e.KeyCode = Keys.Enter Then
            mrsLBCNT.KeyAction(GrapeCity.Win.ElTabelle.MKeyAction.NextColumn) ' 右へ移動
            mrsLBCNT.KeyAction(GrapeCity.Win.ElTabelle.MKeyAction.PreviousMRow) ' 上へ移動
        End If
    End Sub

    Private Sub mrsLBCNT_LeaveCell(ByVal sender As Object, ByVal e As GrapeCity.Win.ElTabelle.MLeaveCellEventArgs) Handles mrsLBCNT.LeaveCell
        Dim i As Integer = 0

        ' New mode renumbers the active row unconditionally, e.g. index 4 becomes 5. Change mode
        ' fills the number only when the cell is blank, so numbers loaded for existing rows are
        ' kept. Delete mode leaves it alone.
        Select Case mint処理区分
            Case 新規  '新規登録時
                mrsLBCNT.AllowUserToAddMRows = True
                mrsLBCNT.Item(mrsLBCNT.ActiveMRowIndex, "LFILDNO").Value = mrsLBCNT.ActiveMRowIndex + 1
            Case 変更   '変更登録時
                mrsLBCNT.AllowUserToAddMRows = True '変更なしに追加された行及び削除された行の行インデックスを正常化
                If Not mrsLBCNT.Item(mrsLBCNT.ActiveMRowIndex, "LFILDNO").Text = "" Then
                    Exit Select
                End If
                mrsLBCNT.Item(mrsLBCNT.ActiveMRowIndex, "LFILDNO").Value = mrsLBCNT.ActiveMRowIndex + 1
            Case 削除 '削除時
                ' 何もしない
        End Select


        ' 空白行削除
        If mrsLBCNT.MaxMRows > 1 Then
            ' The first row is never removed, and a row is removed only when the grid has more
            ' than one.
            If mrsLBCNT.ActiveMRowIndex > 0 Then
                ' A row is dropped when its field number is filled while every other numeric
                ' column reads "0" and LDATA is empty. In new mode the number has just been filled
                ' above, so any all-zero row qualifies. VB And evaluates every comparison.
                ' MaxMRows is lowered by hand after the removal.
                If Not mrsLBCNT.Item(mrsLBCNT.ActiveMRowIndex, "LFILDNO").Text = "" _
                   And mrsLBCNT.Item(mrsLBCNT.ActiveMRowIndex, "LMOJI").Text = "0" _
                   And mrsLBCNT.Item(mrsLBCNT.ActiveMRowIndex, "LTATE").Text = "0" _
                   And mrsLBCNT.Item(mrsLBCNT.ActiveMRowIndex, "LYOKO").Text = "0" _
                   And mrsLBCNT.Item(mrsLBCNT.ActiveMRowIndex, "LKAITEN").Text = "0" _
                   And mrsLBCNT.Item(mrsLBCNT.ActiveMRowIndex, "LMOJIKAN").Text = "0" _
                   And mrsLBCNT.Item(mrsLBCNT.ActiveMRowIndex, "LTATEBAI").Text = "0" _
                   And mrsLBCNT.Item(mrsLBCNT.ActiveMRowIndex, "LYOKOBAI").Text = "0" _
                   And mrsLBCNT.Item(mrsLBCNT.ActiveMRowIndex, "LBAR").Text = "0" _
                   And mrsLBCNT.Item(mrsLBCNT.ActiveMRowIndex, "LCHECK").Text = "0" _
                   And mrsLBCNT.Item(mrsLBCNT.ActiveMRowIndex, "LDATA").Text = "" Then
                    mrsLBCNT.RemoveMRow(mrsLBCNT.ActiveMRowIndex, mrsLBCNT.ActiveMRowIndex) ' 新規登録時の空白行を削除する。
                    mrsLBCNT.MaxMRows = mrsLBCNT.MaxMRows - 1
                End If
            End If
        End If

    End Sub

#End Region

End Class
