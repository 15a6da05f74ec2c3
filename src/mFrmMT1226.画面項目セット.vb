Option Strict Off
Option Explicit On

Imports System.Data.OracleClient
Imports GrapeCity.Win.MultiRow

Partial Public Class mFrmMT1226
    Inherits System.Windows.Forms.Form

    '=============================================================================
    '   機能      : 画面項目セット処理
    '=============================================================================
    Private Sub sub画面項目セット処理()
        ' Lays out the label record fields from mudt項目Data and sets each field's enabled flag in
        ' both this form and gobjLbcnt. It reads mudt項目Data and the terminal and operator levels,
        ' so these must be loaded before the call.
        Dim idx As Integer

        '制御文字の個数分項目を制御する
        For idx = 23 To 34
            ' Only this form's flags for indices 23 to 34 are set here, and always to True.
            ' gobjLbcnt's flags for these indices are left as they were. None of these indices has
            ' a Case below, so they stay True even when mintMax_項目 reaches them.
            Me.mbln有効(idx) = True
        Next

        '印磁位置制御情報の個数分項目を制御する
        For idx = 2 To mintMax_項目
            ' Index 1 is never visited. When mintMax_項目 is below 2, the loop does not run and no
            ' field is laid out. An index above 22 matches no Case and keeps whatever visibility
            ' and flags it already had.
            With mudt項目Data(idx)
                ' Each Case first hides its field and clears both flags, and only then shows it if
                ' allowed. So calling this again with lower levels hides a field that an earlier
                ' call had shown. For the same index, the flag in gobjLbcnt and the flag in this
                ' form always end with the same value.
                Select Case idx
                    ' The label code is shown and enabled for every level value, including zero,
                    ' because its level is never checked. It is the only field with a third,
                    ' comment label, which is placed at mintPos3.
                    Case 2
                        ' Case 2 never sets Visible to False on any of its controls, so unlike
                        ' indices 3 to 22 it has no path that hides the row. If mintMax_項目 is past
                        ' the last index of mudt項目Data or of either flag array, that access fails
                        ' and the exception ends the loop, and every earlier index keeps the
                        ' layout and flags this call already wrote.
                        gobjLbcnt.mbln有効(idx) = False
                        Me.mbln有効(idx) = False
                        ' Text, Top, Left, TabIndex and TabStop of this row are all rewritten on
                        ' every call with no condition, so any change made to them at run time
                        ' elsewhere is undone by the next call.
                        Me.lblラベルコード.Visible = True
                        Me.txtラベルコード.Visible = True
                        ' The comment label is shown and moved, but its Text is never assigned in
                        ' this method, so it keeps whatever text it already holds.
                        Me.lblラベルコードコメント.Visible = True
                        ' The caption comes from the record, not from the designer.
                        Me.lblラベルコード.Text = .mstrName
                        ' The label, text box and comment label share one Top, so mintLine places
                        ' a whole row. mintPos1, mintPos2 and mintPos3 only set the columns within
                        ' that row.
                        Me.lblラベルコード.Top = .mintLine
                        Me.txtラベルコード.Top = .mintLine
                        ' Only Top is copied, not Height, so controls of different heights in one
                        ' row line up along their top edges rather than their centres.
                        Me.lblラベルコードコメント.Top = .mintLine
                        ' Top and Left are taken as given, with no range check, so a value outside
                        ' the container's client area leaves the control off screen while Visible
                        ' is True and both flags end True.
                        Me.lblラベルコード.Left = .mintPos1
                        Me.txtラベルコード.Left = .mintPos2
                        ' mintPos3 is read only here; indices 3 to 22 ignore the record's third
                        ' column.
                        Me.lblラベルコードコメント.Left = .mintPos3
                        ' TabIndex comes from the record rather than the designer, so the tab
                        ' order across all shown fields follows mintIndex. Windows Forms rejects a
                        ' negative TabIndex with an ArgumentOutOfRangeException, which would stop
                        ' the loop here with earlier indices already updated and this index's two
                        ' flags still False from the reset above.
                        Me.txtラベルコード.TabIndex = .mintIndex
                        ' CBool turns any nonzero mintTabStop into True and zero into False.
                        Me.txtラベルコード.TabStop = CBool(.mintTabStop)
                        ' Both flags were set False just above, so after every call both end as
                        ' True for this index.
                        gobjLbcnt.mbln有効(idx) = True
                        ' This method only writes the two flag arrays and never reads them, so
                        ' what an enabled flag means is decided by the code that reads them after
                        ' the call.
                        Me.mbln有効(idx) = True
                    Case 3
                        ' A field hidden here keeps its previous Text, position and TabIndex.
                        ' Windows Forms skips invisible controls when tabbing, so the stale
                        ' TabIndex does not matter while the field is hidden.
                        Me.lblラベル名称.Visible = False
                        ' The label and text box are hidden together and, further down, shown
                        ' together, so each row is all or nothing: no path leaves one of the pair
                        ' visible without the other.
                        Me.txtラベル名称.Visible = False
                        gobjLbcnt.mbln有効(idx) = False
                        Me.mbln有効(idx) = False
                        ' A level of zero or below hides the field, whatever the terminal and
                        ' operator levels are.
                        If .mintLevel > 0 Then
                            ' Either level is enough. With item level 3, terminal level 5 and
                            ' operator level 2, the field is shown because 3 >= 2. With item level
                            ' 1 and both levels at 2, it stays hidden. Or does not short-circuit,
                            ' so both comparisons are always evaluated.
                            If .mintLevel >= gintIni端末Level Or .mintLevel >= gintIni担当Level Then
                                Me.lblラベル名称.Visible = True
                                Me.txtラベル名称.Visible = True
                                ' The caption is only replaced when the field is shown.
                                Me.lblラベル名称.Text = .mstrName
                                ' mintLine goes straight into Top, so it is a pixel offset within
                                ' the control's container rather than a row number; two records
                                ' with equal mintLine share one row.
                                Me.lblラベル名称.Top = .mintLine
                                Me.txtラベル名称.Top = .mintLine
                                ' mintPos1 places the label and mintPos2 the text box
                                ' independently, so a record can put the text box to the left of
                                ' its own label.
                                Me.lblラベル名称.Left = .mintPos1
                                Me.txtラベル名称.Left = .mintPos2
                                ' Only the text box gets TabIndex and TabStop from the record, and
                                ' only when it is shown.
                                Me.txtラベル名称.TabIndex = .mintIndex
                                Me.txtラベル名称.TabStop = CBool(.mintTabStop)
                                ' For indices 3 to 22 these are the only True writes, so after a
                                ' call each visited index has both flags equal to the Visible
                                ' value this Case assigned to its text box.
                                gobjLbcnt.mbln有効(idx) = True
                                Me.mbln有効(idx) = True
                            End If
                        End If
                    ' Indices 4 to 6 follow the same hide-then-check rule and the same level test
                    ' as index 3.
                    Case 4
                        ' The reset and the decision use only this record and the two stored
                        ' levels, so calling the method twice with unchanged data and levels gives
                        ' the same layout and flags as calling it once.
                        Me.lblフラグ１.Visible = False
                        Me.txtフラグ１.Visible = False
                        gobjLbcnt.mbln有効(idx) = False
                        Me.mbln有効(idx) = False
                        ' Worked example: with item level 0 and terminal and operator levels both
                        ' 0, the inner comparison 0 >= 0 would pass, so this outer check is the
                        ' only thing keeping such a field hidden.
                        If .mintLevel > 0 Then
                            ' Taken together, the two comparisons show the field exactly when the
                            ' item level is at least the smaller of the terminal and operator
                            ' levels. With terminal level 4 and operator level 6 the smaller is 4,
                            ' so item level 4 is shown and item level 3 is hidden. If either
                            ' stored level is 0 or below, every positive item level is shown.
                            If .mintLevel >= gintIni端末Level Or .mintLevel >= gintIni担当Level Then
                                Me.lblフラグ１.Visible = True
                                Me.txtフラグ１.Visible = True
                                ' A Nothing mstrName gives an empty caption, since a Windows Forms
                                ' control's Text reads back as an empty string when set to
                                ' Nothing.
                                Me.lblフラグ１.Text = .mstrName
                                Me.lblフラグ１.Top = .mintLine
                                Me.txtフラグ１.Top = .mintLine
                                Me.lblフラグ１.Left = .mintPos1
                                Me.txtフラグ１.Left = .mintPos2
                                ' Screen position and tab order are set independently, position
                                ' from mintLine and mintPos1/2 and order from mintIndex, so a
                                ' field placed low on the form can still come first when tabbing.
                                Me.txtフラグ１.TabIndex = .mintIndex
                                Me.txtフラグ１.TabStop = CBool(.mintTabStop)
                                gobjLbcnt.mbln有効(idx) = True
                                Me.mbln有効(idx) = True
                            End If
                        End If
                    ' The pairing of an index with its controls lives only in these Case labels,
                    ' so the record at mudt項目Data(5) always drives lblフラグ２ and txtフラグ２, whatever
                    ' its mstrName says.
                    Case 5
                        Me.lblフラグ２.Visible = False
                        Me.txtフラグ２.Visible = False
                        gobjLbcnt.mbln有効(idx) = False
                        Me.mbln有効(idx) = False
                        If .mintLevel > 0 Then
                            If .mintLevel >= gintIni端末Level Or .mintLevel >= gintIni担当Level Then
                                Me.lblフラグ２.Visible = True
                                Me.txtフラグ２.Visible = True
                                Me.lblフラグ２.Text = .mstrName
                                Me.lblフラグ２.Top = .mintLine
                                Me.txtフラグ２.Top = .mintLine
                                Me.lblフラグ２.Left = .mintPos1
                                Me.txtフラグ２.Left = .mintPos2
                                Me.txtフラグ２.TabIndex = .mintIndex
                                Me.txtフラグ２.TabStop = CBool(.mintTabStop)
                                gobjLbcnt.mbln有効(idx) = True
                                Me.mbln有効(idx) = True
                            End If
                        End If
                    Case 6
                        ' If the text box being hidden has the focus, Windows Forms moves the
                        ' focus to another control, so a call made while the operator is typing in
                        ' a field that loses its level can shift the caret elsewhere.
                        Me.lblフラグ３.Visible = False
                        Me.txtフラグ３.Visible = False
                        gobjLbcnt.mbln有効(idx) = False
                        Me.mbln有効(idx) = False
                        If .mintLevel > 0 Then
                            ' Worked example: with item level 2, terminal level 3 and operator
                            ' level 3, both comparisons fail, so lblフラグ３ and txtフラグ３ stay hidden
                            ' and both flags keep the False written above.
                            If .mintLevel >= gintIni端末Level Or .mintLevel >= gintIni担当Level Then
                                Me.lblフラグ３.Visible = True
                                Me.txtフラグ３.Visible = True
                                Me.lblフラグ３.Text = .mstrName
                                Me.lblフラグ３.Top = .mintLine
                                Me.txtフラグ３.Top = .mintLine
                                Me.lblフラグ３.Left = .mintPos1
                                Me.txtフラグ３.Left = .mintPos2
                                Me.txtフラグ３.TabIndex = .mintIndex
                                ' TabStop only matters while the box is visible; with mintTabStop
                                ' 0 the box is shown and flagged enabled but skipped by the Tab
                                ' key, and can still be reached with the mouse.
                                Me.txtフラグ３.TabStop = CBool(.mintTabStop)
                                gobjLbcnt.mbln有効(idx) = True
                                Me.mbln有効(idx) = True
                            End If
                        End If
                    ' Indices 7 to 16 (txt０ to txt９) use the common layout and also get centered
                    ' text and a disabled IME, so the operator cannot switch on IME conversion in
                    ' these boxes.
                    Case 7
                        ' Index n from 7 to 16 drives the lbl and txt controls named with digit n
                        ' − 7, so index 7 drives txt０ and index 12 drives txt５.
                        Me.lbl０.Visible = False
                        Me.txt０.Visible = False
                        gobjLbcnt.mbln有効(idx) = False
                        Me.mbln有効(idx) = False
                        If .mintLevel > 0 Then
                            If .mintLevel >= gintIni端末Level Or .mintLevel >= gintIni担当Level Then
                                ' Reading Visible back reports False while the form itself is
                                ' hidden, even after True is assigned here, so the flags rather
                                ' than Visible tell which fields this method enabled.
                                Me.lbl０.Visible = True
                                Me.txt０.Visible = True
                                Me.lbl０.Text = .mstrName
                                Me.lbl０.Top = .mintLine
                                Me.txt０.Top = .mintLine
                                Me.lbl０.Left = .mintPos1
                                ' txt０ and its label take their positions from record 7; the
                                ' designer position only holds until the first call that shows
                                ' index 7.
                                Me.txt０.Left = .mintPos2
                                Me.txt０.TabIndex = .mintIndex
                                Me.txt０.TabStop = CBool(.mintTabStop)
                                ' Alignment, NnsMode and IME mode are only set on the branch where
                                ' the field is shown. A field that stays hidden keeps whatever
                                ' settings it already had.
                                Me.txt０.TextAlign = HorizontalAlignment.Center
                                ' NnsMode is not a property of the standard Windows Forms TextBox,
                                ' so txt０ to txt９ are of another control type; here it is set to
                                ' zero on each show.
                                Me.txt０.NnsMode = 0
                                ' Because these three settings are rewritten every time the field
                                ' is shown, a value given to them in the designer for txt０ to txt９
                                ' is overridden once the field appears.
                                Me.txt０.ImeMode = System.Windows.Forms.ImeMode.Disable
                                gobjLbcnt.mbln有効(idx) = True
                                Me.mbln有効(idx) = True
                            End If
                        End If
                    Case 8
                        Me.lbl１.Visible = False
                        Me.txt１.Visible = False
                        gobjLbcnt.mbln有効(idx) = False
                        Me.mbln有効(idx) = False
                        If .mintLevel > 0 Then
                            If .mintLevel >= gintIni端末Level Or .mintLevel >= gintIni担当Level Then
                                Me.lbl１.Visible = True
                                Me.txt１.Visible = True
                                Me.lbl１.Text = .mstrName
                                Me.lbl１.Top = .mintLine
                                Me.txt１.Top = .mintLine
                                Me.lbl１.Left = .mintPos1
                                Me.txt１.Left = .mintPos2
                                Me.txt１.TabIndex = .mintIndex
                                Me.txt１.TabStop = CBool(.mintTabStop)
                                Me.txt１.TextAlign = HorizontalAlignment.Center
                                Me.txt１.NnsMode = 0
                                Me.txt１.ImeMode = System.Windows.Forms.ImeMode.Disable
                                gobjLbcnt.mbln有効(idx) = True
                                Me.mbln有効(idx) = True
                            End If
                        End If
                    Case 9
                        Me.lbl２.Visible = False
                        Me.txt２.Visible = False
                        gobjLbcnt.mbln有効(idx) = False
                        Me.mbln有効(idx) = False
                        If .mintLevel > 0 Then
                            If .mintLevel >= gintIni端末Level Or .mintLevel >= gintIni担当Level Then
                                Me.lbl２.Visible = True
                                Me.txt２.Visible = True
                                Me.lbl２.Text = .mstrName
                                Me.lbl２.Top = .mintLine
                                Me.txt２.Top = .mintLine
                                Me.lbl２.Left = .mintPos1
                                Me.txt２.Left = .mintPos2
                                Me.txt２.TabIndex = .mintIndex
                                Me.txt２.TabStop = CBool(.mintTabStop)
                                Me.txt２.TextAlign = HorizontalAlignment.Center
                                Me.txt２.NnsMode = 0
                                Me.txt２.ImeMode = System.Windows.Forms.ImeMode.Disable
                                gobjLbcnt.mbln有効(idx) = True
                                Me.mbln有効(idx) = True
                            End If
                        End If
                    ' With mintMax_項目 of 10 the loop ends after this Case, so txt４ to txt９ and
                    ' every later field keep the visibility and flags they had before the call,
                    ' whether from the designer or an earlier call.
                    Case 10
                        Me.lbl３.Visible = False
                        Me.txt３.Visible = False
                        gobjLbcnt.mbln有効(idx) = False
                        Me.mbln有効(idx) = False
                        If .mintLevel > 0 Then
                            If .mintLevel >= gintIni端末Level Or .mintLevel >= gintIni担当Level Then
                                Me.lbl３.Visible = True
                                Me.txt３.Visible = True
                                Me.lbl３.Text = .mstrName
                                Me.lbl３.Top = .mintLine
                                Me.txt３.Top = .mintLine
                                Me.lbl３.Left = .mintPos1
                                Me.txt３.Left = .mintPos2
                                Me.txt３.TabIndex = .mintIndex
                                Me.txt３.TabStop = CBool(.mintTabStop)
                                Me.txt３.TextAlign = HorizontalAlignment.Center
                                Me.txt３.NnsMode = 0
                                Me.txt３.ImeMode = System.Windows.Forms.ImeMode.Disable
                                gobjLbcnt.mbln有効(idx) = True
                                Me.mbln有効(idx) = True
                            End If
                        End If
                    Case 11
                        Me.lbl４.Visible = False
                        Me.txt４.Visible = False
                        gobjLbcnt.mbln有効(idx) = False
                        Me.mbln有効(idx) = False
                        If .mintLevel > 0 Then
                            If .mintLevel >= gintIni端末Level Or .mintLevel >= gintIni担当Level Then
                                Me.lbl４.Visible = True
                                Me.txt４.Visible = True
                                Me.lbl４.Text = .mstrName
                                Me.lbl４.Top = .mintLine
                                Me.txt４.Top = .mintLine
                                Me.lbl４.Left = .mintPos1
                                Me.txt４.Left = .mintPos2
                                Me.txt４.TabIndex = .mintIndex
                                Me.txt４.TabStop = CBool(.mintTabStop)
                                Me.txt４.TextAlign = HorizontalAlignment.Center
                                Me.txt４.NnsMode = 0
                                Me.txt４.ImeMode = System.Windows.Forms.ImeMode.Disable
                                gobjLbcnt.mbln有効(idx) = True
                                Me.mbln有効(idx) = True
                            End If
                        End If
                    ' Both flag arrays are indexed by idx itself, so flag 12 belongs to txt５, not
                    ' to flag 5; for these Cases a control's digit and its flag index always
                    ' differ by 7.
                    Case 12
                        Me.lbl５.Visible = False
                        Me.txt５.Visible = False
                        gobjLbcnt.mbln有効(idx) = False
                        Me.mbln有効(idx) = False
                        If .mintLevel > 0 Then
                            If .mintLevel >= gintIni端末Level Or .mintLevel >= gintIni担当Level Then
                                Me.lbl５.Visible = True
                                Me.txt５.Visible = True
                                Me.lbl５.Text = .mstrName
                                Me.lbl５.Top = .mintLine
                                Me.txt５.Top = .mintLine
                                Me.lbl５.Left = .mintPos1
                                Me.txt５.Left = .mintPos2
                                Me.txt５.TabIndex = .mintIndex
                                Me.txt５.TabStop = CBool(.mintTabStop)
                                Me.txt５.TextAlign = HorizontalAlignment.Center
                                Me.txt５.NnsMode = 0
                                Me.txt５.ImeMode = System.Windows.Forms.ImeMode.Disable
                                gobjLbcnt.mbln有効(idx) = True
                                Me.mbln有効(idx) = True
                            End If
                        End If
                    Case 13
                        Me.lbl６.Visible = False
                        Me.txt６.Visible = False
                        gobjLbcnt.mbln有効(idx) = False
                        Me.mbln有効(idx) = False
                        If .mintLevel > 0 Then
                            If .mintLevel >= gintIni端末Level Or .mintLevel >= gintIni担当Level Then
                                Me.lbl６.Visible = True
                                Me.txt６.Visible = True
                                Me.lbl６.Text = .mstrName
                                Me.lbl６.Top = .mintLine
                                Me.txt６.Top = .mintLine
                                Me.lbl６.Left = .mintPos1
                                Me.txt６.Left = .mintPos2
                                Me.txt６.TabIndex = .mintIndex
                                Me.txt６.TabStop = CBool(.mintTabStop)
                                ' TextAlign changes only how the box draws its text; the value
                                ' typed in is unchanged, so code reading txt６.Text sees no added
                                ' padding.
                                Me.txt６.TextAlign = HorizontalAlignment.Center
                                Me.txt６.NnsMode = 0
                                Me.txt６.ImeMode = System.Windows.Forms.ImeMode.Disable
                                gobjLbcnt.mbln有効(idx) = True
                                Me.mbln有効(idx) = True
                            End If
                        End If
                    Case 14
                        Me.lbl７.Visible = False
                        Me.txt７.Visible = False
                        gobjLbcnt.mbln有効(idx) = False
                        Me.mbln有効(idx) = False
                        If .mintLevel > 0 Then
                            If .mintLevel >= gintIni端末Level Or .mintLevel >= gintIni担当Level Then
                                Me.lbl７.Visible = True
                                Me.txt７.Visible = True
                                Me.lbl７.Text = .mstrName
                                Me.lbl７.Top = .mintLine
                                Me.txt７.Top = .mintLine
                                Me.lbl７.Left = .mintPos1
                                Me.txt７.Left = .mintPos2
                                Me.txt７.TabIndex = .mintIndex
                                Me.txt７.TabStop = CBool(.mintTabStop)
                                Me.txt７.TextAlign = HorizontalAlignment.Center
                                Me.txt７.NnsMode = 0
                                Me.txt７.ImeMode = System.Windows.Forms.ImeMode.Disable
                                gobjLbcnt.mbln有効(idx) = True
                                Me.mbln有効(idx) = True
                            End If
                        End If
                    Case 15
                        Me.lbl８.Visible = False
                        Me.txt８.Visible = False
                        gobjLbcnt.mbln有効(idx) = False
                        Me.mbln有効(idx) = False
                        If .mintLevel > 0 Then
                            If .mintLevel >= gintIni端末Level Or .mintLevel >= gintIni担当Level Then
                                Me.lbl８.Visible = True
                                Me.txt８.Visible = True
                                Me.lbl８.Text = .mstrName
                                Me.lbl８.Top = .mintLine
                                Me.txt８.Top = .mintLine
                                Me.lbl８.Left = .mintPos1
                                Me.txt８.Left = .mintPos2
                                Me.txt８.TabIndex = .mintIndex
                                Me.txt８.TabStop = CBool(.mintTabStop)
                                Me.txt８.TextAlign = HorizontalAlignment.Center
                                Me.txt８.NnsMode = 0
                                Me.txt８.ImeMode = System.Windows.Forms.ImeMode.Disable
                                gobjLbcnt.mbln有効(idx) = True
                                Me.mbln有効(idx) = True
                            End If
                        End If
                    Case 16
                        Me.lbl９.Visible = False
                        Me.txt９.Visible = False
                        gobjLbcnt.mbln有効(idx) = False
                        Me.mbln有効(idx) = False
                        If .mintLevel > 0 Then
                            If .mintLevel >= gintIni端末Level Or .mintLevel >= gintIni担当Level Then
                                Me.lbl９.Visible = True
                                Me.txt９.Visible = True
                                Me.lbl９.Text = .mstrName
                                Me.lbl９.Top = .mintLine
                                Me.txt９.Top = .mintLine
                                Me.lbl９.Left = .mintPos1
                                Me.txt９.Left = .mintPos2
                                Me.txt９.TabIndex = .mintIndex
                                Me.txt９.TabStop = CBool(.mintTabStop)
                                Me.txt９.TextAlign = HorizontalAlignment.Center
                                Me.txt９.NnsMode = 0
                                Me.txt９.ImeMode = System.Windows.Forms.ImeMode.Disable
                                gobjLbcnt.mbln有効(idx) = True
                                Me.mbln有効(idx) = True
                            End If
                        End If
                    ' Indices 17 to 21 are laid out the same way as index 3, with no alignment or
                    ' IME setting. Without the Me qualifier these still refer to the same form
                    ' members.
                    Case 17
                        lbl縦サイ.Visible = False
                        txt縦サイ.Visible = False
                        gobjLbcnt.mbln有効(idx) = False
                        mbln有効(idx) = False
                        If .mintLevel > 0 Then
                            If .mintLevel >= gintIni端末Level Or .mintLevel >= gintIni担当Level Then
                                lbl縦サイ.Visible = True
                                txt縦サイ.Visible = True
                                lbl縦サイ.Text = .mstrName
                                lbl縦サイ.Top = .mintLine
                                txt縦サイ.Top = .mintLine
                                lbl縦サイ.Left = .mintPos1
                                txt縦サイ.Left = .mintPos2
                                ' TabIndex orders this box among all controls in its container,
                                ' including ones this method never touches, so a small mintIndex
                                ' can put it ahead of those fixed controls in the tab sequence.
                                txt縦サイ.TabIndex = .mintIndex
                                txt縦サイ.TabStop = CBool(.mintTabStop)
                                gobjLbcnt.mbln有効(idx) = True
                                mbln有効(idx) = True
                            End If
                        End If
                    Case 18
                        lbl基準位.Visible = False
                        txt基準位.Visible = False
                        gobjLbcnt.mbln有効(idx) = False
                        mbln有効(idx) = False
                        If .mintLevel > 0 Then
                            If .mintLevel >= gintIni端末Level Or .mintLevel >= gintIni担当Level Then
                                lbl基準位.Visible = True
                                txt基準位.Visible = True
                                ' The caption is taken from mstrName each time the field is shown,
                                ' so two calls with different records for index 18 can give the
                                ' same text box two different captions.
                                lbl基準位.Text = .mstrName
                                lbl基準位.Top = .mintLine
                                txt基準位.Top = .mintLine
                                lbl基準位.Left = .mintPos1
                                txt基準位.Left = .mintPos2
                                txt基準位.TabIndex = .mintIndex
                                txt基準位.TabStop = CBool(.mintTabStop)
                                gobjLbcnt.mbln有効(idx) = True
                                mbln有効(idx) = True
                            End If
                        End If
                    ' Nothing compares positions across indices, so two records with the same
                    ' mintLine and overlapping mintPos values put both rows on top of each other,
                    ' each still visible and flagged enabled.
                    Case 19
                        lbl用紙種.Visible = False
                        txt用紙種.Visible = False
                        gobjLbcnt.mbln有効(idx) = False
                        mbln有効(idx) = False
                        If .mintLevel > 0 Then
                            If .mintLevel >= gintIni端末Level Or .mintLevel >= gintIni担当Level Then
                                lbl用紙種.Visible = True
                                txt用紙種.Visible = True
                                lbl用紙種.Text = .mstrName
                                lbl用紙種.Top = .mintLine
                                txt用紙種.Top = .mintLine
                                lbl用紙種.Left = .mintPos1
                                txt用紙種.Left = .mintPos2
                                txt用紙種.TabIndex = .mintIndex
                                txt用紙種.TabStop = CBool(.mintTabStop)
                                gobjLbcnt.mbln有効(idx) = True
                                mbln有効(idx) = True
                            End If
                        End If

                    ' Duplicate mintIndex values are accepted; Windows Forms then orders controls
                    ' with equal TabIndex by their z-order, so idx order does not decide between
                    ' such fields.
                    Case 20
                        lblセン.Visible = False
                        txtセン.Visible = False
                        gobjLbcnt.mbln有効(idx) = False
                        mbln有効(idx) = False
                        If .mintLevel > 0 Then
                            If .mintLevel >= gintIni端末Level Or .mintLevel >= gintIni担当Level Then
                                lblセン.Visible = True
                                txtセン.Visible = True
                                lblセン.Text = .mstrName
                                lblセン.Top = .mintLine
                                txtセン.Top = .mintLine
                                lblセン.Left = .mintPos1
                                txtセン.Left = .mintPos2
                                txtセン.TabIndex = .mintIndex
                                txtセン.TabStop = CBool(.mintTabStop)
                                gobjLbcnt.mbln有効(idx) = True
                                mbln有効(idx) = True
                            End If
                        End If

                    Case 21
                        lblｶｯﾄ動作.Visible = False
                        txtｶｯﾄ動作.Visible = False
                        gobjLbcnt.mbln有効(idx) = False
                        mbln有効(idx) = False
                        ' Worked example: with terminal level 9, operator level 1 and item level
                        ' 1, the field is shown, because the operator comparison 1 >= 1 holds even
                        ' though 1 >= 9 fails.
                        If .mintLevel > 0 Then
                            If .mintLevel >= gintIni端末Level Or .mintLevel >= gintIni担当Level Then
                                lblｶｯﾄ動作.Visible = True
                                txtｶｯﾄ動作.Visible = True
                                lblｶｯﾄ動作.Text = .mstrName
                                lblｶｯﾄ動作.Top = .mintLine
                                txtｶｯﾄ動作.Top = .mintLine
                                lblｶｯﾄ動作.Left = .mintPos1
                                txtｶｯﾄ動作.Left = .mintPos2
                                txtｶｯﾄ動作.TabIndex = .mintIndex
                                txtｶｯﾄ動作.TabStop = CBool(.mintTabStop)
                                ' The flags are set True only after TabIndex and TabStop are
                                ' assigned, so if either assignment throws, this index is left
                                ' visible but with both flags False.
                                gobjLbcnt.mbln有効(idx) = True
                                mbln有効(idx) = True
                            End If
                        End If

                    ' Index 22 is the last index with a Case. Any index from 23 upward keeps the
                    ' flag set before the loop.
                    Case 22
                        Me.lbl排出ｶｯﾄ.Visible = False
                        Me.txt排出ｶｯﾄ.Visible = False
                        gobjLbcnt.mbln有効(idx) = False
                        Me.mbln有効(idx) = False
                        ' With mintMax_項目 of 21 or less this Case is never reached, so lbl排出ｶｯﾄ
                        ' and txt排出ｶｯﾄ are not even hidden and keep their earlier state.
                        If .mintLevel > 0 Then
                            If .mintLevel >= gintIni端末Level Or .mintLevel >= gintIni担当Level Then
                                Me.lbl排出ｶｯﾄ.Visible = True
                                Me.txt排出ｶｯﾄ.Visible = True
                                Me.lbl排出ｶｯﾄ.Text = .mstrName
                                Me.lbl排出ｶｯﾄ.Top = .mintLine
                                Me.txt排出ｶｯﾄ.Top = .mintLine
                                Me.lbl排出ｶｯﾄ.Left = .mintPos1
                                Me.txt排出ｶｯﾄ.Left = .mintPos2
                                Me.txt排出ｶｯﾄ.TabIndex = .mintIndex
                                Me.txt排出ｶｯﾄ.TabStop = CBool(.mintTabStop)
                                gobjLbcnt.mbln有効(idx) = True
                                ' Index 2 ends True in both arrays whatever its level, so when
                                ' mintMax_項目 is at least 2 it is the only index sure to be enabled
                                ' in both arrays after every call that completes.
                                Me.mbln有効(idx) = True
                            End If
                        End If
                End Select
            End With
        Next idx
    End Sub

End Class
