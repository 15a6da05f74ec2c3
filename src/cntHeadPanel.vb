'=============================================================================
'   cntHeadPanel : ヘッダーパネル
'   mcntHP_NAME 0:タイトル 1:プログラム名 2:バージョン 3～8:店舗・端末・担当者の
'   見出しと値 9:担当者名
'=============================================================================
Namespace Global.cntHaedPanel

    Public Class cntHeadPanel
        Inherits System.Windows.Forms.UserControl

        Public mcntHP_NAME(9) As String

        Private mlblName(9) As Label
        ''' <summary>
        ''' Pixel positions, indexed like mcntHP_NAME: the title sits at the top, entries 1 and 2
        ''' are stacked at the left, and entries 3 to 9 share the row at y = 68.
        ''' </summary>
        Private Shared ReadOnly mintLeft() As Integer = {250, 8, 8, 300, 370, 420, 490, 540, 600, 670}
        Private Shared ReadOnly mintTop() As Integer = {8, 8, 32, 68, 68, 68, 68, 68, 68, 68}

        Public Sub New()
            For intI As Integer = 0 To 9
                mlblName(intI) = New Label
                mlblName(intI).AutoSize = True
                mlblName(intI).Location = New Point(mintLeft(intI), mintTop(intI))
                Controls.Add(mlblName(intI))
            Next
            ' Only the title label is bold at 16 pt.
            mlblName(0).Font = New Font(Font.FontFamily, 16, FontStyle.Bold)
        End Sub

        ''' <summary>
        ''' Texts set later in mcntHP_NAME only appear after mcntHP_Disp is called.
        ''' </summary>
        Public Sub mcntHP_Init()
            For intI As Integer = 0 To 9
                mcntHP_NAME(intI) = ""
            Next
            mcntHP_Disp()
        End Sub

        Public Sub mcntHP_Disp()
            For intI As Integer = 0 To 9
                mlblName(intI).Text = mcntHP_NAME(intI)
            Next
        End Sub

    End Class

End Namespace
