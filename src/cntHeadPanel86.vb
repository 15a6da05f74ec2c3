'=============================================================================
'   cntHeadPanel86 : サブ画面用ヘッダーパネル（cntHeadPanel と同じ）
'=============================================================================
Namespace Global.cntHaedPanel86

    ''' <summary>
    ''' Adds no members; it behaves exactly like cntHeadPanel.
    ''' </summary>
    Public Class cntHeadPanel86
        Inherits Global.cntHaedPanel.cntHeadPanel
    End Class

End Namespace
