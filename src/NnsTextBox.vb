'=============================================================================
'   NnsTextBox : 入力制御付きテキストボックス
'   ・Enter で次の項目へ（NnsNextFocus）
'   ・入力時に全選択（NnsSelAll）
'   ・Shift_JIS で NnsMaxByte バイトまで、en_TEXT_MODE は数字だけ
'   ・離れる時に NnsMinValue～NnsMaxValue の範囲チェック（NnsExitCheck）
'=============================================================================
Namespace Global.NnsTextBox

    Public Class NnsTextBox
        Inherits System.Windows.Forms.TextBox

        Public Enum CHAR_MODE
            en_CHAR_MODE_HANKAKU
        End Enum

        Public Enum USE_MODE
            en_NORMAL_MODE = 0
            en_TEXT_MODE
            en_HIRAGANA
            en_KANJI_1BYTE_MODE
        End Enum

        Public Property NnsCharMode As CHAR_MODE
        Public Property NnsDecimal As Integer
        Public Property NnsDefault As String
        Public Property NnsErrValue As Boolean                  '範囲エラー中
        Public Property NnsExitCheck As Boolean = True          '離れる時にチェックする
        Public Property NnsFormat As String
        Public Property NnsMaxByte As Integer
        Public Property NnsMaxValue As Decimal
        Public Property NnsMinValue As Decimal
        Public Property NnsMode As USE_MODE
        Public Property NnsMsg As String                        '範囲エラーのメッセージ
        Public Property NnsNextFocus As Boolean
        Public Property NnsOnlyChar As String
        Public Property NnsSelAll As Boolean
        Public Property Nnsﾏｲﾅｽ As Boolean

        ''' <summary>
        ''' Created once and shared by every instance; under Shift_JIS, ASCII characters count as
        ''' one byte and kanji or hiragana as two, which is what the byte limit in OnKeyPress
        ''' measures.
        ''' </summary>
        Private Shared ReadOnly Shift_JIS As System.Text.Encoding = System.Text.Encoding.GetEncoding("Shift_JIS")

        Protected Overrides Sub OnKeyDown(ByVal e As KeyEventArgs)
            MyBase.OnKeyDown(e)
            If e.KeyCode = Keys.Enter AndAlso NnsNextFocus Then
                e.SuppressKeyPress = True
                ' SuppressKeyPress keeps the Enter from reaching the box itself; SelectNextControl
                ' moves forward through tab stops, including nested ones, and wraps to the first
                ' after the last.
                FindForm().SelectNextControl(Me, True, True, True, True)
            End If
        End Sub

        Protected Overrides Sub OnEnter(ByVal e As EventArgs)
            MyBase.OnEnter(e)
            If NnsSelAll Then SelectAll()
        End Sub

        Protected Overrides Sub OnKeyPress(ByVal e As KeyPressEventArgs)
            MyBase.OnKeyPress(e)
            ' Backspace and other control characters are let through, so deleting still works when
            ' the box is full or in digits-only mode.
            If Char.IsControl(e.KeyChar) Then Exit Sub

            ' In en_TEXT_MODE only ASCII 0 to 9 are accepted, so minus signs and decimal points
            ' cannot be typed here.
            If NnsMode = USE_MODE.en_TEXT_MODE AndAlso (e.KeyChar < "0"c OrElse e.KeyChar > "9"c) Then
                e.Handled = True
            ElseIf NnsMaxByte > 0 AndAlso Shift_JIS.GetByteCount(Text) - Shift_JIS.GetByteCount(SelectedText) _
                                          + Shift_JIS.GetByteCount(e.KeyChar.ToString) > NnsMaxByte Then
                ' The projected size is the current bytes, minus the selected text the key will
                ' replace, plus the new character. Example: NnsMaxByte 10 and 9 bytes with nothing
                ' selected: a kanji gives 9 - 0 + 2 = 11 and is refused, while a half-width letter
                ' gives 10 and is kept. A value of 0 or less turns the limit off.
                e.Handled = True
            End If
        End Sub

        Protected Overrides Sub OnValidating(ByVal e As System.ComponentModel.CancelEventArgs)
            MyBase.OnValidating(e)
            ' Cleared on every validation, so the flag only describes the latest attempt to leave.
            NnsErrValue = False
            If NnsExitCheck AndAlso NnsMode = USE_MODE.en_TEXT_MODE AndAlso Text.Trim <> "" Then
                Dim decValue As Decimal
                ' Blank or all-space text skips the check. The bounds are inclusive: with Min 1
                ' and Max 99, "99" passes, while "100" or "abc" shows NnsMsg and cancels, which
                ' keeps focus in the box.
                If Not Decimal.TryParse(Text, decValue) OrElse decValue < NnsMinValue OrElse decValue > NnsMaxValue Then
                    MsgBox(NnsMsg)
                    NnsErrValue = True
                    e.Cancel = True
                End If
            End If
        End Sub

    End Class

End Namespace
