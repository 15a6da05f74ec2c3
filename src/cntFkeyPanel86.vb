'=============================================================================
'   cntFkeyPanel86 : サブ画面用ファンクションキーパネル（cntFkeyPanel と同じ）
'=============================================================================
Namespace Global.cntFkeyPanel86

    ''' <summary>
    ''' Adds no members and behaves exactly like cntFkeyPanel.
    ''' </summary>
    Public Class cntFkeyPanel86
        Inherits Global.cntFkeyPanel.cntFkeyPanel
    End Class

End Namespace
