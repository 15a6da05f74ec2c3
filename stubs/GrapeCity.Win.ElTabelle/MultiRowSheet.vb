'=============================================================================
'   GrapeCity.Win.ElTabelle の代替（スタブ）
'   本物の ElTabelle は入手できないため、MT1226 が呼ぶメンバーだけを
'   DataGridView の上に実装している。列は TemplateData（リソースの文字列
'   「列名:見出し:幅,...」）から作る。MaxMRows は AllowUserToAddMRows が
'   オンの間、末尾の新規行も数える。新規行はシートが自分で持ち、利用者が
'   入力し始めた時か、プログラムが書いた時に行になる。Enter は KeyDown の
'   KeyAction と合わせて移り、編集中のファンクションキーは画面へ渡す。
'=============================================================================
Namespace GrapeCity.Win.ElTabelle

    ''' <summary>
    ''' Only None is defined in this stub, so AllowResize can only switch user resizing off here,
    ''' while the ElTabelle enum also has values that allow resizing.
    ''' </summary>
    Public Enum DirectionMode
        None
    End Enum

    Public Enum EditType
        Normal
    End Enum

    Public Enum MKeyAction
        NextColumn
        PreviousMRow
    End Enum

    ''' <summary>
    ''' This stub's event data is empty, with no cell position or cancel flag, so LeaveCell handlers
    ''' can read nothing from it.
    ''' </summary>
    Public Class MLeaveCellEventArgs
        Inherits EventArgs
    End Class

    '列定義（リソースの文字列から TypeConverter で作る）
    <TypeConverter(GetType(TemplateDataConverter))>
    Public Class TemplateData
        Friend ReadOnly mstrColumns() As String

        Public Sub New(ByVal strText As String)
            mstrColumns = strText.Split(","c)
        End Sub
    End Class

    Public Class TemplateDataConverter
        Inherits TypeConverter

        Public Overrides Function CanConvertFrom(ByVal context As ITypeDescriptorContext, ByVal sourceType As Type) As Boolean
            Return sourceType Is GetType(String) OrElse MyBase.CanConvertFrom(context, sourceType)
        End Function

        Public Overrides Function ConvertFrom(ByVal context As ITypeDescriptorContext, ByVal culture As Globalization.CultureInfo, ByVal value As Object) As Object
            If TypeOf value Is String Then Return New TemplateData(CStr(value))
            Return MyBase.ConvertFrom(context, culture, value)
        End Function
    End Class

    '列見出し・行見出しのサイズ変更可否
    Public Class Headers
        Private ReadOnly mobjSheet As DataGridView
        Private ReadOnly mblnColumn As Boolean
        Private mAllowResize As DirectionMode

        Friend Sub New(ByVal objSheet As DataGridView, ByVal blnColumn As Boolean)
            mobjSheet = objSheet
            mblnColumn = blnColumn
        End Sub

        Public Property AllowResize As DirectionMode
            Get
                Return mAllowResize
            End Get
            Set(ByVal value As DirectionMode)
                mAllowResize = value
                If mblnColumn Then
                    mobjSheet.AllowUserToResizeColumns = (value <> DirectionMode.None)
                Else
                    mobjSheet.AllowUserToResizeRows = (value <> DirectionMode.None)
                End If
            End Set
        End Property
    End Class

    'セル（値と表示文字列）。値を書く時に行を確定する
    Public Class MCell
        Private ReadOnly mobjSheet As MultiRowSheet
        Private ReadOnly mintRow As Integer
        Private ReadOnly mstrColumn As String

        Friend Sub New(ByVal objSheet As MultiRowSheet, ByVal intRow As Integer, ByVal strColumn As String)
            mobjSheet = objSheet
            mintRow = intRow
            mstrColumn = strColumn
        End Sub

        Public Property Value As Object
            Get
                If mintRow >= mobjSheet.Rows.Count Then Return Nothing
                Return mobjSheet.Rows(mintRow).Cells(mstrColumn).Value
            End Get
            Set(ByVal value As Object)
                mobjSheet.fncセル書込(mintRow, mstrColumn).Value = value
            End Set
        End Property

        Public ReadOnly Property Text As String
            Get
                Return Convert.ToString(Value)
            End Get
        End Property
    End Class

    '末尾の新規行はシートが自分で持つ（DataGridView の新規行は使わない）
    Public Class MultiRowSheet
        Inherits DataGridView

        Private mData As TemplateData
        Private mblnAddMRows As Boolean = True
        Private mintイベント中 As Integer            'シート自身のイベント（GotFocus, LeaveCell）の中
        Private mblnKeyDown As Boolean               'KeyDown の中（KeyAction は移動先を足し込む）
        Private mintMoveRow As Integer
        Private mintMoveCol As Integer
        Public ReadOnly Property ColumnHeaders As Headers
        Public ReadOnly Property RowHeaders As Headers
        Public Property ExitOnArrows As Boolean
        Public Property KeepHighlighted As Boolean
        Public Property EditType As EditType
        Public Property HighlightEditText As Boolean

        Public Event LeaveCell(ByVal sender As Object, ByVal e As MLeaveCellEventArgs)

        Public Sub New()
            ColumnHeaders = New Headers(Me, True)
            RowHeaders = New Headers(Me, False)
            AllowUserToAddRows = False
        End Sub

        Public Property Data As TemplateData
            Get
                Return mData
            End Get
            Set(ByVal value As TemplateData)
                mData = value
                Columns.Clear()
                For Each strColumn As String In value.mstrColumns
                    Dim strWk() As String = strColumn.Split(":"c)
                    Columns(Columns.Add(strWk(0), strWk(1))).Width = CInt(strWk(2))
                Next
                If mblnAddMRows Then Rows.Add()
            End Set
        End Property

        Public Property AllowUserToAddMRows As Boolean
            Get
                Return mblnAddMRows
            End Get
            Set(ByVal value As Boolean)
                If value = mblnAddMRows Then Exit Property
                mblnAddMRows = value
                If value Then
                    Rows.Add()
                Else
                    sub行削除(Rows.Count - 1, 1)
                End If
            End Set
        End Property

        '新規行を除いた行数
        Private ReadOnly Property DataRows As Integer
            Get
                Return Rows.Count - If(mblnAddMRows, 1, 0)
            End Get
        End Property

        Public Property MaxMRows As Integer
            Get
                Return Rows.Count
            End Get
            Set(ByVal value As Integer)
                Dim intCount As Integer = Math.Min(Rows.Count - value, DataRows)
                If intCount > 0 Then sub行削除(DataRows - intCount, intCount)
            End Set
        End Property

        Default Public Overloads ReadOnly Property Item(ByVal intRow As Integer, ByVal strColumn As String) As MCell
            Get
                Return New MCell(Me, intRow, strColumn)
            End Get
        End Property

        'セルへの書込み。新規行やその先へ書くと、その行までを確定して新規行を足す。
        'ただしシートのイベントの中でカーソル行へ書く時は、行を足さない（新規行は新規行のまま）
        Friend Function fncセル書込(ByVal intRow As Integer, ByVal strColumn As String) As DataGridViewCell
            If Not (mintイベント中 > 0 AndAlso intRow = ActiveMRowIndex) Then
                Do While DataRows <= intRow
                    Rows.Add()
                Loop
            End If
            Return MyBase.Item(strColumn, intRow)
        End Function

        Public ReadOnly Property ActiveMRowIndex As Integer
            Get
                Return Math.Max(CurrentCellAddress.Y, 0)
            End Get
        End Property

        Public Sub Clear()
            For Each objRow As DataGridViewRow In Rows
                For Each objCell As DataGridViewCell In objRow.Cells
                    objCell.Value = Nothing
                Next
            Next
        End Sub

        '行を詰め、同じ数の空行を新規行の前に足す（行数は変わらない）
        Public Sub RemoveMRow(ByVal intFrom As Integer, ByVal intTo As Integer)
            sub行削除(intFrom, intTo - intFrom + 1)
            Rows.Insert(DataRows, intTo - intFrom + 1)
        End Sub

        '行を消す。カーソルは残る行へ移し（Mono は消した行より後のカーソル位置を直さない）、その間 LeaveCell は起こさない
        Private Sub sub行削除(ByVal intRow As Integer, ByVal intCount As Integer)
            Dim intCol As Integer = Math.Max(CurrentCellAddress.X, 0)
            Dim blnMove As Boolean = CurrentCellAddress.Y >= intRow
            Dim blnLeaveCell As Boolean = mblnLeaveCell
            mblnLeaveCell = True
            Try
                If blnMove Then CurrentCell = Nothing
                For i As Integer = 1 To intCount
                    Rows.RemoveAt(intRow)
                Next
                If blnMove AndAlso Rows.Count > 0 Then CurrentCell = MyBase.Item(intCol, Math.Min(intRow, Rows.Count - 1))
            Finally
                mblnLeaveCell = blnLeaveCell
            End Try
        End Sub

        'KeyDown の中では、キー本来の移動と合わせて後で移る
        Public Sub KeyAction(ByVal action As MKeyAction)
            Select Case action
                Case MKeyAction.NextColumn
                    mintMoveCol += 1
                Case MKeyAction.PreviousMRow
                    mintMoveRow -= 1
            End Select
            If Not mblnKeyDown Then sub移動()
        End Sub

        Private Sub sub移動()
            If CurrentCell IsNot Nothing Then
                CurrentCell = MyBase.Item(Math.Max(0, Math.Min(ColumnCount - 1, CurrentCellAddress.X + mintMoveCol)),
                                          Math.Max(0, Math.Min(Rows.Count - 1, CurrentCellAddress.Y + mintMoveRow)))
            End If
            mintMoveRow = 0
            mintMoveCol = 0
        End Sub

        Protected Overrides Sub OnKeyDown(ByVal e As KeyEventArgs)
            mblnKeyDown = True
            Try
                MyBase.OnKeyDown(e)
            Finally
                mblnKeyDown = False
                mintMoveRow = 0
                mintMoveCol = 0
            End Try
        End Sub

        '編集中の Enter も KeyDown を通す
        Protected Overrides Function ProcessDialogKey(ByVal keyData As Keys) As Boolean
            If keyData = Keys.Enter Then
                OnKeyDown(New KeyEventArgs(keyData))
                Return True
            End If
            Return MyBase.ProcessDialogKey(keyData)
        End Function

        'Enter は入力を確定して一行下へ（KeyDown の KeyAction の分も合わせて移る）
        Protected Overrides Function ProcessDataGridViewKey(ByVal e As KeyEventArgs) As Boolean
            If e.KeyData = Keys.Enter Then
                EndEdit()
                mintMoveRow += 1
                sub移動()
                Return True
            End If
            Return MyBase.ProcessDataGridViewKey(e)
        End Function

        '編集中のファンクションキーは入力を確定して画面（KeyPreview）へ渡す
        Protected Overrides Function ProcessKeyPreview(ByRef m As Message) As Boolean
            Dim key As Keys = CType(m.WParam.ToInt32(), Keys) And Keys.KeyCode
            If m.Msg = &H100 AndAlso key >= Keys.F1 AndAlso key <= Keys.F24 Then EndEdit()
            Return MyBase.ProcessKeyPreview(m)
        End Function

        '利用者が新規行に入力し始めると、その行を確定して新規行を足す
        Protected Overrides Sub OnCellBeginEdit(ByVal e As DataGridViewCellCancelEventArgs)
            MyBase.OnCellBeginEdit(e)
            If mblnAddMRows AndAlso e.RowIndex = Rows.Count - 1 Then Rows.Add()
        End Sub

        Protected Overrides Sub OnGotFocus(ByVal e As EventArgs)
            mintイベント中 += 1
            Try
                MyBase.OnGotFocus(e)
            Finally
                mintイベント中 -= 1
            End Try
        End Sub

        'LeaveCell は入力を確定し、セルを移る前に起こす（ハンドラーが行を消しても移り先がずれないように）。
        'その中や行を消す間は、移動による LeaveCell を重ねて起こさない
        Private mblnLeaveCell As Boolean

        Protected Overrides Function SetCurrentCellAddressCore(ByVal columnIndex As Integer, ByVal rowIndex As Integer, ByVal setAnchorCellAddress As Boolean, ByVal validateCurrentCell As Boolean, ByVal throughMouseClick As Boolean) As Boolean
            Dim intOld As Integer = CurrentCellAddress.Y
            If Not mblnLeaveCell AndAlso intOld >= 0 AndAlso rowIndex >= 0 AndAlso (CurrentCellAddress.X <> columnIndex OrElse intOld <> rowIndex) Then
                Dim intRows As Integer = Rows.Count
                EndEdit()
                subLeaveCell()
                '消えた行の分だけ移り先を詰める
                If rowIndex > intOld Then rowIndex -= intRows - Rows.Count
                rowIndex = Math.Min(rowIndex, Rows.Count - 1)
            End If
            Dim blnLeaveCell As Boolean = mblnLeaveCell
            mblnLeaveCell = True
            Try
                Return MyBase.SetCurrentCellAddressCore(columnIndex, rowIndex, setAnchorCellAddress, validateCurrentCell, throughMouseClick)
            Finally
                mblnLeaveCell = blnLeaveCell
            End Try
        End Function

        'フォーカスが離れる時など、セルを移らない CellLeave
        Protected Overrides Sub OnCellLeave(ByVal e As DataGridViewCellEventArgs)
            MyBase.OnCellLeave(e)
            If Not mblnLeaveCell Then subLeaveCell()
        End Sub

        Private Sub subLeaveCell()
            mblnLeaveCell = True
            mintイベント中 += 1
            Try
                RaiseEvent LeaveCell(Me, New MLeaveCellEventArgs)
            Finally
                mblnLeaveCell = False
                mintイベント中 -= 1
            End Try
        End Sub
    End Class

End Namespace
