'=============================================================================
'   GrapeCity.Win.ElTabelle の代替（スタブ）
'   本物の ElTabelle は入手できないため、MT1226 が呼ぶメンバーだけを
'   DataGridView の上に実装している。列は TemplateData（リソースの文字列
'   「列名:見出し:幅,...」）から作る。MaxMRows は AllowUserToAddMRows が
'   オンの間、末尾の新規行も数える。最終行より先のセルへの書込みは行を足す。
'=============================================================================
Namespace GrapeCity.Win.ElTabelle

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

    'セル（値と表示文字列）
    Public Class MCell
        Private ReadOnly mobjCell As DataGridViewCell

        Friend Sub New(ByVal objCell As DataGridViewCell)
            mobjCell = objCell
        End Sub

        Public Property Value As Object
            Get
                Return mobjCell.Value
            End Get
            Set(ByVal value As Object)
                mobjCell.Value = value
            End Set
        End Property

        Public ReadOnly Property Text As String
            Get
                Return Convert.ToString(mobjCell.Value)
            End Get
        End Property
    End Class

    Public Class MultiRowSheet
        Inherits DataGridView

        Private mData As TemplateData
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
            End Set
        End Property

        Public Property AllowUserToAddMRows As Boolean
            Get
                Return AllowUserToAddRows
            End Get
            Set(ByVal value As Boolean)
                AllowUserToAddRows = value
            End Set
        End Property

        '新規行を除いた行数
        Private ReadOnly Property DataRows As Integer
            Get
                Return Rows.Count - If(AllowUserToAddRows, 1, 0)
            End Get
        End Property

        Public Property MaxMRows As Integer
            Get
                Return Rows.Count
            End Get
            Set(ByVal value As Integer)
                Do While Rows.Count > value AndAlso DataRows > 0
                    Rows.RemoveAt(DataRows - 1)
                Loop
                Do While Rows.Count < value
                    Rows.Add()
                Loop
            End Set
        End Property

        Default Public Overloads ReadOnly Property Item(ByVal intRow As Integer, ByVal strColumn As String) As MCell
            Get
                Do While DataRows <= intRow
                    Rows.Add()
                Loop
                Return New MCell(MyBase.Item(strColumn, intRow))
            End Get
        End Property

        Public ReadOnly Property ActiveMRowIndex As Integer
            Get
                If CurrentCell Is Nothing Then Return 0
                Return CurrentCell.RowIndex
            End Get
        End Property

        Public Sub Clear()
            For Each objRow As DataGridViewRow In Rows
                For Each objCell As DataGridViewCell In objRow.Cells
                    objCell.Value = Nothing
                Next
            Next
        End Sub

        '行を詰め、同じ数の空行を末尾に足す（行数は変わらない）
        Public Sub RemoveMRow(ByVal intFrom As Integer, ByVal intTo As Integer)
            Dim i As Integer
            For i = intTo To intFrom Step -1
                Rows.RemoveAt(i)
            Next
            For i = intFrom To intTo
                Rows.Add()
            Next
        End Sub

        Public Sub KeyAction(ByVal action As MKeyAction)
            If CurrentCell Is Nothing Then Exit Sub
            Dim intRow As Integer = CurrentCell.RowIndex
            Dim intCol As Integer = CurrentCell.ColumnIndex
            Select Case action
                Case MKeyAction.NextColumn
                    If intCol < ColumnCount - 1 Then intCol += 1
                Case MKeyAction.PreviousMRow
                    If intRow > 0 Then intRow -= 1
            End Select
            CurrentCell = MyBase.Item(intCol, intRow)
        End Sub

        'LeaveCell の中で行を消すとセルが移るが、その間は LeaveCell を起こさない
        Private mblnLeaveCell As Boolean

        Protected Overrides Sub OnCellLeave(ByVal e As DataGridViewCellEventArgs)
            MyBase.OnCellLeave(e)
            If mblnLeaveCell Then Exit Sub
            mblnLeaveCell = True
            Try
                RaiseEvent LeaveCell(Me, New MLeaveCellEventArgs)
            Finally
                mblnLeaveCell = False
            End Try
        End Sub
    End Class

End Namespace
