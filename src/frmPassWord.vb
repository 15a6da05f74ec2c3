'=============================================================================
'   パスワード入力画面（gobjPassWord）
'   Enter で閉じ、入力した数値を mintPassWord に残す。
'=============================================================================
Public Class frmPassWord
    Inherits System.Windows.Forms.Form

    Public mintPassWord As Integer                  '入力されたパスワード

    Private WithEvents txtPassWord As New TextBox

    Public Sub New()
        Dim lblPassWord As New Label

        Text = "パスワード"
        ClientSize = New Size(260, 70)
        FormBorderStyle = FormBorderStyle.FixedDialog
        StartPosition = FormStartPosition.CenterScreen
        lblPassWord.Text = "パスワードを入力してください"
        lblPassWord.SetBounds(10, 10, 240, 20)
        txtPassWord.SetBounds(10, 35, 240, 22)
        txtPassWord.PasswordChar = "*"c
        ' Nine digits keep the value below the Integer limit, so the CInt in FormClosing cannot
        ' overflow.
        txtPassWord.MaxLength = 9
        Controls.Add(lblPassWord)
        Controls.Add(txtPassWord)
    End Sub

    Public Shadows Function ShowDialog() As DialogResult
        Return fncダイアログ表示(Me, AddressOf MyBase.ShowDialog)
    End Function

    Private Sub frmPassWord_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        ' Cleared on every showing, so no earlier entry carries over.
        mintPassWord = 0
        txtPassWord.Text = ""
        ActiveControl = txtPassWord
    End Sub

    Private Sub txtPassWord_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles txtPassWord.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Suppressing the key stops the box from handling the Enter itself.
            e.SuppressKeyPress = True
            Close()
        End If
    End Sub

    Private Sub frmPassWord_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        ' FormClosing runs for every way of closing, including the title bar's X. Val reads
        ' leading digits only, so "12ab" gives 12 and empty text gives 0.
        mintPassWord = CInt(Val(txtPassWord.Text))
    End Sub

End Class
