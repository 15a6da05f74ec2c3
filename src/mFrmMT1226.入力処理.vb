' Maintains one label-control definition per two-digit label code. Each definition has a header
' (name, three flags, ten symbol strings, size, reference position and four settings) and a grid
' of field rows in mrsLBCNT. Function keys from CntFP switch the mode held in mint処理区分. Leaving
' the code box looks the code up through gobjLbcnt, then loads it, prefills defaults from
' mudt項目Data, or rejects it, depending on the mode. The error flag mblnERR_On and the cancel flag
' mblnChk_Cancel are shared across handlers: key and mouse handlers set the cancel flag so the
' next code-box check is skipped, and the LostFocus handler always clears it. Execute runs the
' save steps and then sub画面初期化 restores the starting state.
Partial Public Class mFrmMT1226
	Inherits System.Windows.Forms.Form

    '**********************************************************************************
    '   処理内容 : 初期化                     
    '**********************************************************************************
    Private Sub sub画面初期化()
        '************************
        'テキストのクリア
        '************************

        txtラベルコード.Text = ""
        lblラベルコードコメント.Text = ""
        txtラベル名称.Text = ""
        txtフラグ１.Text = ""   'DECIMAL(2,0) Not Null
        txtフラグ２.Text = ""   'DECIMAL(2,0) Not Null
        txtフラグ３.Text = ""   'DECIMAL(2,0) Not Null

        txt０.Text = ""   'VARCHAR2(16)
        txt１.Text = ""   'VARCHAR2(16)
        txt２.Text = ""   'VARCHAR2(16)
        txt３.Text = ""   'VARCHAR2(16)
        txt４.Text = ""   'VARCHAR2(16)
        txt５.Text = ""   'VARCHAR2(16)
        txt６.Text = ""   'VARCHAR2(16)
        txt７.Text = ""   'VARCHAR2(16)
        txt８.Text = ""   'VARCHAR2(16)
        txt９.Text = ""   'VARCHAR2(16)
        txt縦サイ.Text = ""
        txt基準位.Text = ""
        txt用紙種.Text = ""
        txtセン.Text = ""
        txtｶｯﾄ動作.Text = ""
        txt排出ｶｯﾄ.Text = ""

        '**************************************
        'レイアウトのクリア
        '**************************************
        If mrsLBCNT.MaxMRows > 0 Then
            ' Clearing and then forcing MaxMRows to 0 leaves the grid with no rows, so a later
            ' load writes from row 0 into an empty layout.
            mrsLBCNT.Clear()
            mrsLBCNT.MaxMRows = 0
        End If
        ' Delete mode in sub処理区分画面設定 may have disabled the grid, so it is re-enabled for the next
        ' record.
        mrsLBCNT.Enabled = True
        '************************
        '画面項目
        '************************
        Fkey(F終了) = True   '終了
        Fkey(F中止) = True   'CLEAR
        Fkey(Fフリー) = True   'set
        Fkey(F新規) = True   'new
        Fkey(F変更) = True   'change
        Fkey(F削除) = True   'Delete
        Fkey(F出力) = True   'print
        Fkey(Fヘルプ) = True   'ヘルプ
        Fkey(F検索) = True   '検索
        ' Every key is available except execute, which stays off until a code has been accepted in
        ' the _Get or _Noget routine.
        Fkey(F実行) = False   'OK
        Fkey(F担当) = True   '担当者
        Fkey(F設定) = True   '設定
        ' The Fkey flags take effect only once subFkey_Function applies them.
        subFkey_Function()
        mblnChk_Cancel = False

        ' A configured start mode below 3 (free, new or change by the header codes) is applied on
        ' each reset. Otherwise mint処理区分 keeps its current value and the colours are not refreshed
        ' here.
        If gintIniメンテMode < 3 Then
            mint処理区分 = gintIniメンテMode
            sub処理区分画面設定()
        End If

        lblラベルコードコメント.Text = ""
        txtラベルコード.Enabled = True
        txtラベル名称.Enabled = True
        txtラベルコード.Focus()
        ' Zeroing mintCd marks that no code is accepted; it is set again only when a code passes
        ' _Get or _Noget.
        mintCd = 0
        mintLfildno = 0
    End Sub


  '**********************************************************************************
  '   処理内容 : F1〜Fエンドキー 使用禁止               
  '**********************************************************************************

  Private Sub FrmMT1226_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

    ' Holding Shift switches the function-key panel to display 2, and releasing it in the KeyUp
    ' handler switches back to display 1.
    If e.KeyCode = Keys.ShiftKey Then
      CntFP.cntsubFP_Disp(2)
    ElseIf e.KeyCode >= Keys.F1 And e.KeyCode <= Keys.F24 Then
      ' Key codes F1..F24 are consecutive, so subtracting Keys.F1 and adding 1 gives the key
      ' number: F1 gives 1, F12 gives 12, F13 gives 13.
      CntFP.cntFkey_Down_Chk(e.KeyCode - Keys.F1 + 1)
    ElseIf e.KeyCode = Keys.Home Then
      ' Each input control's Tag is its index into mudt項目Data, and the search runs only for fields
      ' whose mintHome names a master.
      Dim intI As Integer = Me.ActiveControl.Tag
      If mudt項目Data(intI).mintHome > 0 Then
        subHome_Key_Down(intI)
      End If
    ElseIf e.KeyCode = Keys.PageUp Then
      ' PageUp jumps to the name field, or, when it is disabled, to the control after it in tab
      ' order; PageDown moves to the control before it.
      If Me.txtラベル名称.Enabled Then
        Me.txtラベル名称.Focus()
      Else
        Me.SelectNextControl(Me.txtラベル名称, True, True, True, True)
      End If
    ElseIf e.KeyCode = Keys.PageDown Then
      Me.SelectNextControl(Me.txtラベル名称, False, True, True, True)
    End If

  End Sub
  Private Sub FrmMT1226_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
    If e.KeyCode = Keys.ShiftKey Then
      CntFP.cntsubFP_Disp(1)
    End If
    e.Handled = True

  End Sub

  '**********************************************************************************
  '   処理内容 : マウス押下 処理                  
  '**********************************************************************************
  Private Sub CntFP_cntFkey_Mouse(ByVal e As Boolean, ByVal intI As Integer) Handles CntFP.cntFkey_Mouse

    ' When the flag is False, every field gets its exit check back and both cancel flags are
    ' reset, undoing what the branch below does.
    If e = False Then
      mblnChk_Cancel = False
      mblnFButton_On = False
      Me.txtラベルコード.NnsExitCheck = True
      Me.txtラベル名称.NnsExitCheck = True
      Me.txtフラグ１.NnsExitCheck = True
      Me.txtフラグ２.NnsExitCheck = True
      Me.txtフラグ３.NnsExitCheck = True

      Me.txt０.NnsExitCheck = True
      Me.txt１.NnsExitCheck = True
      Me.txt２.NnsExitCheck = True
      Me.txt３.NnsExitCheck = True
      Me.txt４.NnsExitCheck = True
      Me.txt５.NnsExitCheck = True
      Me.txt６.NnsExitCheck = True
      Me.txt７.NnsExitCheck = True
      Me.txt８.NnsExitCheck = True
      Me.txt９.NnsExitCheck = True

      Me.txt縦サイ.NnsExitCheck = True
      Me.txt基準位.NnsExitCheck = True
      Me.txt用紙種.NnsExitCheck = True
      Me.txtセン.NnsExitCheck = True
      Me.txtｶｯﾄ動作.NnsExitCheck = True
      Me.txt排出ｶｯﾄ.NnsExitCheck = True
    ElseIf intI = F終了 Or intI = F中止 Or intI = F担当 Then
      ' For the end, clear and staff keys only, the exit check of the focused field is switched
      ' off by its Tag (2 is the code box, 22 the last setting box), so that field's exit check
      ' does not run for this key.
      Select Case CInt(Me.ActiveControl.Tag)
        Case 2
          Me.txtラベルコード.NnsExitCheck = False
        Case 3
          Me.txtラベル名称.NnsExitCheck = False
        Case 4
          Me.txtフラグ１.NnsExitCheck = False
        Case 5
          Me.txtフラグ２.NnsExitCheck = False
        Case 6
          Me.txtフラグ３.NnsExitCheck = False
        Case 7
          Me.txt０.NnsExitCheck = False
        Case 8
          Me.txt１.NnsExitCheck = False
        Case 9
          Me.txt２.NnsExitCheck = False
        Case 10
          Me.txt３.NnsExitCheck = False
        Case 11
          Me.txt４.NnsExitCheck = False
        Case 12
          Me.txt５.NnsExitCheck = False
        Case 13
          Me.txt６.NnsExitCheck = False
        Case 14
          Me.txt７.NnsExitCheck = False
        Case 15
          Me.txt８.NnsExitCheck = False
        Case 16
          Me.txt９.NnsExitCheck = False

        Case 17
          Me.txt縦サイ.NnsExitCheck = False
        Case 18
          Me.txt基準位.NnsExitCheck = False
        Case 19
          Me.txt用紙種.NnsExitCheck = False
        Case 20
          Me.txtセン.NnsExitCheck = False
        Case 21
          Me.txtｶｯﾄ動作.NnsExitCheck = False
        Case 22
          Me.txt排出ｶｯﾄ.NnsExitCheck = False
      End Select
      ' When an error is showing, the cancel flag is set so the code box's LostFocus check is
      ' skipped once.
      If mblnERR_On = True And mblnFButton_On = False Then
        mblnChk_Cancel = True
      End If
    End If

  End Sub

    '**********************************************************************************
    '   処理内容 : CntFlowPanelｲﾍﾞﾝﾄ処理                      
    '**********************************************************************************
    Private Sub CntFP_cntFkey_Down(ByVal e As Integer) Handles CntFP.cntFkey_Down

        Select Case e
            Case F終了    '1.終了
                Me.Close()
            Case F中止    '3.ｸﾘｱー
                Call sub画面初期化()
            Case Fフリー    '5.set
                mint処理区分 = フリー
                Call sub処理区分画面設定()
            Case F新規    '6.新規
                mint処理区分 = 新規
                Call sub処理区分画面設定()
            Case F変更    '7.変更
                mint処理区分 = 変更
                Call sub処理区分画面設定()
            Case F削除    '8.削除
                mint処理区分 = 削除
                Call sub処理区分画面設定()
            Case F出力    '9.印刷
                Dim intI As Integer
                Dim frmL As frmLBCNT_Out.mFrmLBCNT_OUT
                ' Opens the output form in mode 1 for master 26, with all 50 items enabled and
                ' conditions 1 and 2 covering 0 to 99.
                frmL = New frmLBCNT_Out.mFrmLBCNT_OUT
                With frmL
                    .mintInMode = 1
                    .mintInMaster = 26       '検索マスター
                    .mintInKaisya = gintIni会社

                    mblnChk_Cancel = True
                    For intI = 1 To 50
                        .mblnIn有効(intI) = True
                    Next

                    .mblnInCond1_Flag = False
                    .mstrInCond1_Name = ""
                    .mlngInCond1_From = 0
                    .mlngInCond1_To = 99

                    .mblnInCond2_Flag = False
                    .mstrInCond2_Name = ""
                    .mlngInCond2_From = 0
                    .mlngInCond2_To = 99

                    .mblnInCond3_Flag = False
                    .mstrInCond3_Name = ""
                    .mlngInCond3_From = 0
                    ' Condition 3 is the single value 0 here, whereas the search in
                    ' subHome_Key_Down uses 0 to 9999.
                    .mlngInCond3_To = 0

                    .ShowDialog()
                    ' A With block captures its object when it starts, so the later .mintInMode
                    ' assignment still reaches the form after frmL is set to Nothing.
                    frmL = Nothing
                    .mintInMode = 0
                End With
            Case Fヘルプ    '10.ヘルプ
                Dim frmH As New FrmMT1226_ヘルプ
                frmH.ShowDialog()
                frmH = Nothing
                CntFP.cntsubFP_Disp(1)

            Case F検索    '11.検索
                Call subHome_Key_Down(2)

            Case F実行    '12.実行
                ' sub画面初期化 runs only after subデータ退避処理 and sub実行処理 have returned, because it clears
                ' every text box and the grid.
                Call subデータ退避処理()
                Call sub実行処理()

                Call sub画面初期化()

            Case F担当    '13.担当者ｺｰﾄﾞ F13
                ' The cancel flag is set before the staff search so the code box's LostFocus
                ' handler does not validate while the search runs.
                mblnChk_Cancel = True
                Call subHome_Key_Down(0)

            Case F設定    '17. 設定
                Dim frmd As New FrmMT1226_設定
                frmd.ShowDialog()
                frmd = Nothing
                CntFP.cntsubFP_Disp(1)

        End Select
        e = 0
        Exit Sub

    End Sub

  '**********************************************************************************
  '   処理内容 : 処理区分により画面の色、文字を変更する
  '              00:フリー処理 01:新規処理 02:変更処理 03:削除処理 04:印字処理
  '**********************************************************************************
  Private Sub sub処理区分画面設定()

    ' Each mode sets the form background, label colour and label text. Only change mode re-enables
    ' the grid, and only delete mode can disable it.
    Select Case mint処理区分

      Case フリー  'フリー処理

        Me.BackColor = gcolBフリー
        Me.lbl処理区分.ForeColor = gcolFフリー
        Me.lbl処理区分.Text = gstrフリー処理

      Case 新規  '新規処理
        Me.BackColor = gcolB新規
        Me.lbl処理区分.Text = gstr新規処理

        Me.lbl処理区分.ForeColor = gcolF新規
        Me.lbl処理区分.Text = gstr新規処理
      Case 変更  '変更処理

        Me.BackColor = gcolB変更
        Me.lbl処理区分.Text = gstr新規処理

        Me.lbl処理区分.ForeColor = gcolF変更
        Me.lbl処理区分.Text = gstr変更処理
        Me.mrsLBCNT.Enabled = True


      Case 削除 '削除処理
        Me.BackColor = gcolB削除
        Me.lbl処理区分.Text = gstr新規処理

        Me.lbl処理区分.ForeColor = gcolF削除
        Me.lbl処理区分.Text = gstr削除処理
        ' In delete mode the grid is locked once a code is present, so the rows of the record
        ' shown cannot be edited.
        If txtラベルコード.Text <> Nothing Then
          Me.mrsLBCNT.Enabled = False
        End If
      Case 出力  '印字処理
        Me.BackColor = gcolB印字
        Me.lbl処理区分.Text = gstr印字処理

        Me.lbl処理区分.ForeColor = gcolF印字
        Me.lbl処理区分.Text = gstr印字処理
    End Select

    ' mconCONTROL is the control recorded by the code box's LostFocus handler, and focus returns
    ' there after the mode change.
    mconCONTROL.Focus()

  End Sub


  '**********************************************************************************
  '   処理内容 : 検索処理                  
  '**********************************************************************************
  Private Sub subHome_Key_Down(ByVal intTag As Integer)

    ' intTag indexes mudt項目Data: 2 is the code field and 0 is the entry used by the staff key. Its
    ' mintHome picks the master, and the result handling below covers 26 and 14.
    Dim intMaster As Integer = mudt項目Data(intTag).mintHome
    Dim frmL As frmLBCNT_Out.mFrmLBCNT_OUT

    ' The label-control output form is used only for master 26 when gintIni検索 is 1; every other
    ' case goes through the shared gFrmMs_Get form.
    If intMaster = 26 And gintIni検索 = 1 Then

      frmL = New frmLBCNT_Out.mFrmLBCNT_OUT
      With frmL
        '************************************
        '入力情報
        '************************************
        .mblnInCond1_Flag = False
        .mstrInCond1_Name = ""
        ' An empty code searches 0 to 99. Otherwise both bounds are the typed code, converted
        ' implicitly to a number, so the text must be numeric.
        If Me.txtラベルコード.Text = Nothing Then
          .mlngInCond1_From = 0
          .mlngInCond1_To = 99
        Else
          .mlngInCond1_From = Me.txtラベルコード.Text
          .mlngInCond1_To = Me.txtラベルコード.Text
        End If

        .mblnInCond2_Flag = False
        .mstrInCond2_Name = ""
        .mlngInCond2_From = 0
        .mlngInCond2_To = 99

        .mblnInCond3_Flag = False
        .mstrInCond3_Name = ""
        .mlngInCond3_From = 0
        .mlngInCond3_To = 9999

        .mintInMode = 0          '0
        .mintInMaster = intMaster       '検索マスター
        .mintInKaisya = gintIni会社

        mblnChk_Cancel = True
        ' mbln有効 is handed over as the dialog's item array, and mbln選択 is True only while the
        ' dialog is shown.
        .mblnIn有効 = mbln有効
        .mbln選択 = True
        .ShowDialog()
        frmL = Nothing
        .mbln選択 = False
        If .mblnOutFlag = True Then
          ' The chosen code is written two digits wide (5 becomes "05"), then focus moves to the
          ' next control.
          Me.txtラベルコード.Text = Format(.mlngOutCD, "00")
          Call SelectNextControl(Me.ActiveControl, True, True, True, True)
        End If
      End With
    Else

      '**********************************************************************************
      '一覧マスター検索
      '**********************************************************************************
      With gFrmMs_Get

        '************************************
        '入力情報
        '************************************
        .mblnInCond1_Flag = False
        ' Both conditions are zeroed first so no ranges from an earlier search carry over, since
        ' gFrmMs_Get is one form reused by every call.
        .mstrInCond1_Name = ""
        .mlngInCond1_From = 0
        .mlngInCond1_To = 0

        .mblnInCond2_Flag = False
        .mstrInCond2_Name = ""
        .mlngInCond2_From = 0
        .mlngInCond2_To = 0

        .mintInMaster = intMaster       '検索マスター
        .mintInKaisya = gintIni会社

        mblnChk_Cancel = True

        Select Case .mintInMaster
          Case 26
            .mblnInCond1_Flag = False
            .mstrInCond1_Name = ""
            If Me.txtラベルコード.Text = Nothing Then
              .mlngInCond1_From = 0
              .mlngInCond1_To = 99
            Else
              .mlngInCond1_From = Me.txtラベルコード.Text
              .mlngInCond1_To = Me.txtラベルコード.Text
            End If
        End Select

        If .mblnInCond1_Flag Then
          .Height = 500
          If .mblnInCond2_Flag Then
            .Height = 525
          End If
        End If
        .ShowDialog()
        ' Master 26 fills the code and its name. Master 14 writes the staff code six digits wide
        ' (123 becomes "000123") into CntHP slot 8, reloads the staff through subTANTO_Get and
        ' refreshes the keys.
        If .mblnOutFlag = True Then
          Select Case .mintInMaster
            Case 26
              Me.txtラベルコード.Text = Format(.mlngOutCD, "00")
              Me.lblラベルコードコメント.Text = gFrmMs_Get.mstrOutNM
              Call SelectNextControl(Me.ActiveControl, True, True, True, True)
            Case 14
              CntHP.mcntHP_NAME(8) = Format(.mlngOutCD, "000000")
              Call subTANTO_Get(True)
              Call SelectNextControl(Me.ActiveControl, True, True, True, True)
              Call subFkey_Function()
              Me.txtラベルコード.Focus()
          End Select
        ElseIf intTag = 0 Then
          Call subFkey_Function()
        End If
      End With
    End If


  End Sub


  '**********************************************************************************
  '   処理内容 : LostFocus処理                  
  '**********************************************************************************
  Private Sub txtラベルコード_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtラベルコード.LostFocus
    ' mconCONTROL keeps the control active at this moment so sub処理区分画面設定 can return focus there.
    mconCONTROL = Me.ActiveControl

    ' Validation is skipped when a key or search has set the cancel flag, or when the box reports
    ' an input error itself.
    If mblnChk_Cancel = True Or Me.txtラベルコード.NnsErrValue = True Then
    Else
      ' An empty code keeps focus in the box and raises the error flag that the mouse handler
      ' reads.
      If Me.txtラベルコード.Text = Nothing Then
        Me.txtラベルコード.Focus()
        mblnERR_On = True
      Else
        Dim intCd As Integer
        ' Only the first two characters are used: "07" gives 7 and "123" gives 12.
        intCd = CInt(Mid(Me.txtラベルコード.Text, 1, 2))
        Dim flg_Get As Boolean

        gobjLbcnt.mintKaisya = gintIni会社
        gobjLbcnt.mintFromCd = intCd
        gobjLbcnt.mintToCd = intCd
        ' Field numbers 0 to 99 fetch every field row of the code for the configured company.
        gobjLbcnt.mintFromLfildno = 0
        gobjLbcnt.mintToLfildno = 99

        ' If the code is found, _Get accepts it in free, change and delete modes; if not, _Noget
        ' accepts it in free and new modes.
        flg_Get = gobjLbcnt.fncラベルコントロール複数_get()

        If flg_Get = True Then
          subラベルコード判定_Get(intCd)
        Else
          subラベルコード判定_Noget(intCd)
        End If
        ' This runs after either branch, so row adding is allowed again even after
        ' subラベルコントロール内容表示 turned it off.
        Me.mrsLBCNT.AllowUserToAddMRows = True
      End If
    End If
    ' The cancel flag lasts for one LostFocus only and is cleared whether or not validation ran.
    mblnChk_Cancel = False
  End Sub

  '**********************************************************************************
  '   処理内容 : 取得ラベルコード
  '**********************************************************************************
  Private Sub subラベルコード判定_Get(ByVal intCd As Integer)
    ' An existing code is valid for free, change and delete; in new mode it is rejected as already
    ' registered.
    If mint処理区分 = フリー Or mint処理区分 = 変更 Or mint処理区分 = 削除 Then

      '***********************
      '内容表示
      '***********************
      Call subラベルコントロール内容表示()
      Me.lblラベルコードコメント.Text = ""

      '***********************
      '処理区分設定
      '***********************
      If mint処理区分 = フリー Then
        ' Free mode becomes change mode once an existing code is loaded, while delete mode stays
        ' delete.
        mint処理区分 = 変更
      End If
      Call sub処理区分画面設定()
      ' While a record is open, only clear, change, delete, help and execute are enabled.
      ' Switching between change and delete stays possible, but free, new and print do not.
      Fkey(F終了) = False   '終了
      Fkey(F中止) = True   'CLEAR
      Fkey(Fフリー) = False   'set
      Fkey(F新規) = False   'new
      Fkey(F変更) = True   'change
      Fkey(F削除) = True   'Delete
      Fkey(F出力) = False   'print
      Fkey(Fヘルプ) = True   'ヘルプ
      Fkey(F検索) = False   '検索
      Fkey(F実行) = True   'OK
      Fkey(F担当) = False   '担当者
      Fkey(F設定) = False   '設定
      Call subFkey_Function()

      mblnERR_On = False
      ' Focus moves to the name before the code box is disabled, so the box no longer holds focus,
      ' and the code stays fixed until a clear.
      Me.txtラベル名称.Focus()
      Me.txtラベルコード.Enabled = False

      CntFP.mcntFPstrMsg = ""
      CntFP.cntsubFP_Disp(5)

      ' mintCd keeps the accepted code until sub画面初期化 resets it to 0.
      mintCd = intCd
    Else
      ' The message pads the code to two digits (3 shows as "03"), and the box is cleared for
      ' another entry.
      Me.lblラベルコードコメント.Text = Format(intCd, "00") & " は登録済みです。"

      MsgBox("すでにラベルコード登録済みです。", Nothing, "注意")

      mblnERR_On = True
      Me.txtラベルコード.Text = ""
      Me.txtラベルコード.Focus()
    End If

  End Sub

  '**********************************************************************************
  '   処理内容 : 未登録ラベルコード
  '**********************************************************************************
  Private Sub subラベルコード判定_Noget(ByVal intCd As Integer)
    Dim ii As Integer
    Dim strBlank As String = " "    'Space1バイト
    '***********************
    '処理区分設定
    '***********************

    If mint処理区分 = フリー Or mint処理区分 = 新規 Then

      ' An unknown code in free or new mode becomes a new record, prefilled from mudt項目Data
      ' defaults indexed by the same tags 3 to 22 the mouse handler uses.
      Me.lblラベルコードコメント.Text = ""

      mint処理区分 = 新規
      Me.txtラベル名称.Text = mudt項目Data(3).mstrNewSet
      ' These defaults pass through CDec or CInt, so each mstrNewSet used must hold a number; " 3"
      ' trims to "3" and shows as "3" under "#0".
      Me.txtフラグ１.Text = Format(CDec(mudt項目Data(4).mstrNewSet.Trim), "#0")
      Me.txtフラグ２.Text = Format(CDec(mudt項目Data(5).mstrNewSet.Trim), "#0")
      Me.txtフラグ３.Text = Format(CDec(mudt項目Data(6).mstrNewSet.Trim), "#0")

      ' With ii at 0, the branch below sets each of the ten symbol boxes to one space instead of
      ' copying the defaults for tags 7 to 16.
      ii = 0

      If ii = 1 Then
        Me.txt０.Text = mudt項目Data(7).mstrNewSet.Trim
        Me.txt１.Text = mudt項目Data(8).mstrNewSet.Trim
        Me.txt２.Text = mudt項目Data(9).mstrNewSet.Trim
        Me.txt３.Text = mudt項目Data(10).mstrNewSet.Trim
        Me.txt４.Text = mudt項目Data(11).mstrNewSet.Trim
        Me.txt５.Text = mudt項目Data(12).mstrNewSet.Trim
        Me.txt６.Text = mudt項目Data(13).mstrNewSet.Trim
        Me.txt７.Text = mudt項目Data(14).mstrNewSet.Trim
        Me.txt８.Text = mudt項目Data(15).mstrNewSet.Trim
        Me.txt９.Text = mudt項目Data(16).mstrNewSet.Trim
      Else
        Me.txt０.Text = strBlank
        Me.txt１.Text = strBlank
        Me.txt２.Text = strBlank
        Me.txt３.Text = strBlank
        Me.txt４.Text = strBlank
        Me.txt５.Text = strBlank
        Me.txt６.Text = strBlank
        Me.txt７.Text = strBlank
        Me.txt８.Text = strBlank
        Me.txt９.Text = strBlank
      End If

      Me.txt縦サイ.Text = Format(CInt(mudt項目Data(17).mstrNewSet.Trim), "##0")
      Me.txt基準位.Text = Format(CInt(mudt項目Data(18).mstrNewSet.Trim), "###0")
      Me.txt用紙種.Text = Format(CInt(mudt項目Data(19).mstrNewSet.Trim), "0")
      Me.txtセン.Text = Format(CDec(mudt項目Data(20).mstrNewSet.Trim), "0")

      Me.txtｶｯﾄ動作.Text = Format(CInt(mudt項目Data(21).mstrNewSet.Trim), "0")
      Me.txt排出ｶｯﾄ.Text = Format(CInt(mudt項目Data(22).mstrNewSet.Trim), "0")

      Call sub処理区分画面設定()
      ' A new record enables only clear, help and execute; change and delete stay off because the
      ' code is not registered.
      Fkey(F中止) = True   'CLEAR
      Fkey(Fヘルプ) = True   'ヘルプ
      Fkey(F実行) = True   'OK

      Fkey(F終了) = False   '終了
      Fkey(Fフリー) = False   'set
      Fkey(F新規) = False   'new
      Fkey(F変更) = False   'change
      Fkey(F削除) = False   'Delete
      Fkey(F出力) = False   'print

      Fkey(F検索) = False   '検索
      Fkey(F担当) = False   '担当者
      Fkey(F設定) = False   '設定

      mblnERR_On = False
      ' Disabling the code box keeps the new record tied to the code just checked.
      Me.txtラベルコード.Enabled = False
      Call subFkey_Function()
      Me.txtラベル名称.Focus()

      CntFP.mcntFPstrMsg = ""
      CntFP.cntsubFP_Disp(5)
      mintCd = intCd
    Else
      ' Unlike the registered message, the code is not padded here, so 5 shows as "5 は未登録です。".
      Me.lblラベルコードコメント.Text = intCd & " は未登録です。"
      '****************************************************************************
      '   メッセージ表示
      '  MsgBox関数
      '  戻り値　:　vbOK
      '  第1引数 :　表示するメッセージ
      '  第2引数 :　表示ボタン(省略可能)　vbOKOnly または　vbOKCancel　のみ利用可能
      '  第3引数 :　タイトル　省略可能
      '****************************************************************************
      MsgBox("ラベルコードは未登録です。", Nothing, "注意")
      ' Change and delete need an existing code, so the entry is rejected, cleared and focused
      ' again with the error flag set.
      mblnERR_On = True
      Me.txtラベルコード.Text = ""
      Me.txtラベルコード.Focus()
    End If

  End Sub

  '**********************************************************************************
  '   処理内容 : ラベルコントロール内容表示
  '**********************************************************************************
  Private Sub subラベルコントロール内容表示()
    Dim nLoop As Integer = 0

    ' Row adding is on while the grid is filled and is turned off once all rows are written.
    Me.mrsLBCNT.AllowUserToAddMRows = True
    With gobjLbcnt   'ラベルコントロール_配列ｲﾝﾃﾞｯｸｽ（0から始まります)

      '*******************************
      '表示情報の取得
      '*******************************

      '******************************
      '画面共通情報部分　　　　　　　　
      '******************************
      '*******************
      'LBFLD main data
      '*******************
      ' The header fields come from element 0 of the fetched array.
      Me.txtラベル名称.Text = .mudtLBCNT(0).mstrNM
      ' "#0" shows 0 as "0" and 12 as "12"; the ten symbol strings below are copied without
      ' formatting.
      Me.txtフラグ１.Text = Format(.mudtLBCNT(0).mintLFLG1, "#0")
      Me.txtフラグ２.Text = Format(.mudtLBCNT(0).mintLFLG2, "#0")
      Me.txtフラグ３.Text = Format(.mudtLBCNT(0).mintLFLG3, "#0")

      Me.txt０.Text = .mudtLBCNT(0).mstrFUGO0
      Me.txt１.Text = .mudtLBCNT(0).mstrFUGO1
      Me.txt２.Text = .mudtLBCNT(0).mstrFUGO2
      Me.txt３.Text = .mudtLBCNT(0).mstrFUGO3
      Me.txt４.Text = .mudtLBCNT(0).mstrFUGO4
      Me.txt５.Text = .mudtLBCNT(0).mstrFUGO5
      Me.txt６.Text = .mudtLBCNT(0).mstrFUGO6
      Me.txt７.Text = .mudtLBCNT(0).mstrFUGO7
      Me.txt８.Text = .mudtLBCNT(0).mstrFUGO8
      Me.txt９.Text = .mudtLBCNT(0).mstrFUGO9

      Me.txt縦サイ.Text = Format(.mudtLBCNT(0).mintLSIZE, "##0")
      Me.txt基準位.Text = Format(.mudtLBCNT(0).mintLKIJYUN, "###0")
      Me.txt用紙種.Text = Format(.mudtLBCNT(0).mintLSYU1, "0")
      Me.txtセン.Text = Format(.mudtLBCNT(0).mintLSYU2, "0")

      Me.txtｶｯﾄ動作.Text = Format(.mudtLBCNT(0).mintLSYU3, "0")
      Me.txt排出ｶｯﾄ.Text = Format(.mudtLBCNT(0).mintLCAT, "0")


      'LBFLD sub data

      For nLoop = 0 To UBound(gobjLbcnt.mudtLBCNT)
        With gobjLbcnt
          ' Grid row nLoop takes array element nLoop, so three fetched rows fill grid rows 0, 1
          ' and 2, each across the eleven named columns.
          Me.mrsLBCNT(nLoop, "LFILDNO").Value = Format(.mudtLBCNT(nLoop).mintLFILDNO, "#0")
          Me.mrsLBCNT(nLoop, "LMOJI").Value = Format(.mudtLBCNT(nLoop).mintLMOJI, "##0")
          Me.mrsLBCNT(nLoop, "LTATE").Value = Format(.mudtLBCNT(nLoop).mintLTATE, "###0")
          Me.mrsLBCNT(nLoop, "LYOKO").Value = Format(.mudtLBCNT(nLoop).mintLYOKO, "##0")
          Me.mrsLBCNT(nLoop, "LKAITEN").Value = Format(.mudtLBCNT(nLoop).mintLKAITEN, "0")
          Me.mrsLBCNT(nLoop, "LMOJIKAN").Value = Format(.mudtLBCNT(nLoop).mintLMOJIKAN, "#0")
          Me.mrsLBCNT(nLoop, "LTATEBAI").Value = Format(.mudtLBCNT(nLoop).mintLTATEBAI, "0")
          Me.mrsLBCNT(nLoop, "LYOKOBAI").Value = Format(.mudtLBCNT(nLoop).mintLYOKOBAI, "0")
          Me.mrsLBCNT(nLoop, "LBAR").Value = Format(.mudtLBCNT(nLoop).mintLBAR, "##0")
          Me.mrsLBCNT(nLoop, "LCHECK").Value = Format(.mudtLBCNT(nLoop).mintLCHECK, "0")
          Me.mrsLBCNT(nLoop, "LDATA").Value = .mudtLBCNT(nLoop).mstrLDATA
        End With
      Next
      Me.mrsLBCNT.AllowUserToAddMRows = False
    End With
  End Sub

End Class
