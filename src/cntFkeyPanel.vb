'=============================================================================
'   cntFkeyPanel : ファンクションキーパネル
'   スロット 1～12 は通常、13～24 は Shift 押下中の表示。
'   cntsubFP_Disp(1) : 1～12 表示  (2) : 13～24 表示  (5) : メッセージ表示
'=============================================================================
Namespace Global.cntFkeyPanel

    Public Class cntFkeyPanel
        Inherits System.Windows.Forms.UserControl

        ''' <summary>
        ''' These 25-element arrays are indexed by slot, and the display reads slots 1 to 24. The
        ''' caller fills them, then calls cntsubFP_Disp to show them.
        ''' </summary>
        Public mcntFPintF_FUNC(24) As Boolean           '使用可否
        Public mcntFPstrL_NAME(24) As String            'キー名称
        Public mcntFPstrB_NAME(24) As String            'ボタン名称
        Public mcntFPcolBColor(24) As Color             'ボタン色
        Public mcntFPcolFColor(24) As Color             '文字色
        Public mcntFPstrMsg As String                   'メッセージ

        Public Event cntFkey_Down(ByVal e As Integer)
        Public Event cntFkey_Mouse(ByVal e As Boolean, ByVal intI As Integer)

        Private mlblMsg As New Label
        ''' <summary>
        ''' Element 0 is unused. Each label's Tag holds its position 1 to 12, which fncSlot turns
        ''' into a slot.
        ''' </summary>
        Private mlblKey(12) As Label                    'ボタン 1～12
        ''' <summary>
        ''' Set by the last cntsubFP_Disp call with 1 or 2, and used by every conversion from key to
        ''' slot.
        ''' </summary>
        Private mintPage As Integer = 1                 '1 : 1～12  2 : 13～24

        Public Sub New()
            SuspendLayout()
            mlblMsg.Dock = DockStyle.Top
            mlblMsg.Height = 30
            mlblMsg.TextAlign = ContentAlignment.MiddleLeft
            mlblMsg.Font = New Font(Font.FontFamily, 12)
            Controls.Add(mlblMsg)

            For intI As Integer = 1 To 12
                mlblKey(intI) = New Label
                mlblKey(intI).Tag = intI
                mlblKey(intI).BorderStyle = BorderStyle.Fixed3D
                mlblKey(intI).TextAlign = ContentAlignment.MiddleCenter
                AddHandler mlblKey(intI).Click, AddressOf subKey_Click
                AddHandler mlblKey(intI).MouseEnter, AddressOf subKey_MouseOn
                AddHandler mlblKey(intI).MouseDown, AddressOf subKey_MouseOn
                AddHandler mlblKey(intI).MouseLeave, AddressOf subKey_MouseLeave
                Controls.Add(mlblKey(intI))
            Next
            ResumeLayout()
        End Sub

        Protected Overrides Sub OnLayout(ByVal e As LayoutEventArgs)
            MyBase.OnLayout(e)
            ' The width is split with integer division. Example: 796 px gives 66 px per key,
            ' labels 64 px wide at x = (n - 1) * 66 + 1, leaving 4 px spare at the right. The keys
            ' fill the height below the 30 px message row.
            Dim intWidth As Integer = ClientSize.Width \ 12
            For intI As Integer = 1 To 12
                mlblKey(intI).SetBounds((intI - 1) * intWidth + 1, mlblMsg.Height, intWidth - 2, ClientSize.Height - mlblMsg.Height - 1)
            Next
        End Sub

        ''' <summary>
        ''' Only the data arrays and the message label are reset; the key labels keep their old look
        ''' until cntsubFP_Disp runs.
        ''' </summary>
        Public Sub mcntFP_Init()
            For intI As Integer = 0 To 24
                mcntFPintF_FUNC(intI) = False
                mcntFPstrL_NAME(intI) = ""
                mcntFPstrB_NAME(intI) = ""
                mcntFPcolBColor(intI) = SystemColors.Control
                mcntFPcolFColor(intI) = SystemColors.ControlText
            Next
            mcntFPstrMsg = ""
            mlblMsg.Text = ""
        End Sub

        Public Sub cntsubFP_Disp(ByVal intMode As Integer)
            ' Mode 5 only refreshes the message and leaves the page and the keys as they are.
            If intMode = 5 Then
                mlblMsg.Text = mcntFPstrMsg
                Exit Sub
            End If

            ' Callers pass 1 or 2. Example: on page 2, key 3 maps to slot 3 + 12 = 15.
            mintPage = intMode
            For intI As Integer = 1 To 12
                Dim intSlot As Integer = fncSlot(intI)
                mlblKey(intI).Text = mcntFPstrL_NAME(intSlot) & vbCrLf & mcntFPstrB_NAME(intSlot)
                mlblKey(intI).BackColor = mcntFPcolBColor(intSlot)
                mlblKey(intI).ForeColor = mcntFPcolFColor(intSlot)
                ' A disabled label raises no Click, so unused keys cannot be pressed with the
                ' mouse.
                mlblKey(intI).Enabled = mcntFPintF_FUNC(intSlot)
            Next
        End Sub

        'ファンクションキー押下（n : 1～12、Shift 表示中は n + 12）
        Public Sub cntFkey_Down_Chk(ByVal intKey As Integer)
            Dim intSlot As Integer = fncSlot(intKey)
            ' The event carries the slot, not the key position, and is raised only when that
            ' slot's flag is currently set, even if the display has not been refreshed.
            If intSlot <= 24 AndAlso mcntFPintF_FUNC(intSlot) Then
                RaiseEvent cntFkey_Down(intSlot)
            End If
        End Sub

        Private Function fncSlot(ByVal intKey As Integer) As Integer
            Return intKey + (mintPage - 1) * 12
        End Function

        Private Sub subKey_Click(ByVal sender As Object, ByVal e As EventArgs)
            cntFkey_Down_Chk(CInt(CType(sender, Label).Tag))
        End Sub

        Private Sub subKey_MouseOn(ByVal sender As Object, ByVal e As EventArgs)
            ' MouseEnter and MouseDown both report True with the slot, and MouseLeave reports
            ' False.
            RaiseEvent cntFkey_Mouse(True, fncSlot(CInt(CType(sender, Label).Tag)))
        End Sub

        Private Sub subKey_MouseLeave(ByVal sender As Object, ByVal e As EventArgs)
            RaiseEvent cntFkey_Mouse(False, fncSlot(CInt(CType(sender, Label).Tag)))
        End Sub

    End Class

End Namespace
