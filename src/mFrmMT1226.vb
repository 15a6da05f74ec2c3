' Declares the shared state and designer controls of a Windows Forms screen: the processing-mode
' codes, per-item data and validity arrays, the path and XML serializer for a screen-definition
' file, a text box array, function-key flags and counters of new, changed and deleted records. The
' constructor builds the designer controls, and Dispose releases the designer component container
' before the base form is disposed.
Imports System.Data.OracleClient
Imports System.Xml.Serialization
Imports System.Text
Imports NnsTextBox.NnsTextBox

Imports cntFkeyPanel
Imports cntHaedPanel ' 追加 2014/05/23
Imports frmMASTER.frmMASTER_GET


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class mFrmMT1226
    Inherits System.Windows.Forms.Form

#Region "【グローバル変数】"
	''' <summary>
	''' Holds one of the mode constants below; the values skip 3, so 出力 is 4, 印字 is 5 and 設定 is 6.
	''' </summary>
	Private mint処理区分 As Integer              '処理区分
    Const フリー As Integer = 0                 'フリー
    Const 新規 As Integer = 1                 '新規
    Const 変更 As Integer = 2                 '変更
	Const 出力 As Integer = 4				'出力    add 2014/06/06
	Const 印字 As Integer = 5				'印字    add 2014/06/06
	Const 設定 As Integer = 6				'設定    add 2014/06/06
	''' <summary>
	''' VB array bounds are upper indices, so (50) gives 51 slots, 0 to 50; mbln有効 on the next line
	''' has the same 51 slots.
	''' </summary>
	Private mudt項目Data(50) As 項目                          '項目情報用
	Public mbln有効(50) As Boolean
	''' <summary>
	''' Instance fields initialize in declaration order, so this value sets the size of cntTextBox:
	''' 22 gives 23 elements, 0 to 22. Changing it after construction does not resize that array.
	''' </summary>
	Private mintMax_項目 As Integer = 22                 '項目（フィールドNo.35まで）

	'-------------------------------------
	'定義ファイル情報
	'-------------------------------------
	Private mstr画面定義_File As String = "\INI\MT1226_ラベルコントロール.xml"
    Private mstrXml画面定義_File As String					  '物理ファイル名
    ''' <summary>
    ''' Looked up once per form instance and kept for reuse.
    ''' </summary>
    Private Shift_JIS As System.Text.Encoding = System.Text.Encoding.GetEncoding("Shift_JIS")
    Public mXml画面定義 As XmlData = New XmlData
    ''' <summary>
    ''' Built for the XmlData type only, the same type as mXml画面定義 on the line above.
    ''' </summary>
    Private serializer As XmlSerializer = New XmlSerializer(GetType(XmlData))
    '-------------------------------------
    '基板明細ＴＢ情報格納用
    '-------------------------------------
    Private cntTextBox(mintMax_項目) As NnsTextBox.NnsTextBox
    ''' <summary>
    ''' (24) gives 25 flags, 0 to 24, so key numbers such as F出力 = 9 can be used directly as
    ''' indices.
    ''' </summary>
    Private Fkey(24) As Boolean     'ファンクションキー設定状態     'add 2014/06/06
    Private mblnChk_Cancel As Boolean           '確認メッセージ用
    Private mblnERR_On As Boolean               'エラーチェック用
    Private mblnFButton_On As Boolean           'FunctionKey利用可否
    Private mconCONTROL As New System.Windows.Forms.Control		'context menu
    Private mlbl処理区分 As New System.Windows.Forms.Label		'処理区分
    Private mintCd As Integer
    Private mintLfildno As Integer
    ''' <summary>
    ''' Declared without bounds, so it stays Nothing until an array is assigned.
    ''' </summary>
    Private mudtLBCNT_Taihi_Data() As Data        'ラベルコントロール退避マスタ
    Private mint新規登録 As Integer = 0              '新規登録データの件数
    Private mint変更登録 As Integer = 0              '変更登録データの件数
    Private mint削除 As Integer = 0                  '削除登録データの件数

    ''' <summary>
    ''' Function-key numbers; 2 and 4 are not assigned here.
    ''' </summary>
    Const F終了 As Integer = 1
    Const F中止 As Integer = 3
    Const Fフリー As Integer = 5
    Const F新規 As Integer = 6
    Const F変更 As Integer = 7
    Const F削除 As Integer = 8
    Const F出力 As Integer = 9
#End Region

    ''' <summary>
    ''' InitializeComponent must run first; until it does, the WithEvents control fields below are
    ''' Nothing.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Managed components are released only when disposing is True; a finalizer call passes
        ' False and skips them, and components may be Nothing.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Called in both cases so the base form frees its own resources.
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    Friend WithEvents CntFP As cntFkeyPanel.cntFkeyPanel
    Friend WithEvents lblラベル名称 As System.Windows.Forms.Label
    Friend WithEvents lblMemo1 As System.Windows.Forms.Label
    Friend WithEvents CntHP As cntHaedPanel.cntHeadPanel ' 追加 2014/05/23
    Friend WithEvents lbl処理区分 As System.Windows.Forms.Label
    Friend WithEvents lblラベルコード As System.Windows.Forms.Label
    Friend WithEvents lblラベルコードコメント As System.Windows.Forms.Label
    Friend WithEvents lblフラグ１ As System.Windows.Forms.Label
    Friend WithEvents lblフラグ２ As System.Windows.Forms.Label
    Friend WithEvents lblフラグ３ As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lbl０ As System.Windows.Forms.Label
    Friend WithEvents lbl１ As System.Windows.Forms.Label
    Friend WithEvents lbl２ As System.Windows.Forms.Label
    Friend WithEvents lbl３ As System.Windows.Forms.Label
    Friend WithEvents lbl４ As System.Windows.Forms.Label
    Friend WithEvents lbl５ As System.Windows.Forms.Label
    Friend WithEvents lbl６ As System.Windows.Forms.Label
    Friend WithEvents lbl７ As System.Windows.Forms.Label
    Friend WithEvents lbl８ As System.Windows.Forms.Label
    Friend WithEvents lbl９ As System.Windows.Forms.Label
    Friend WithEvents lbl縦サイ As System.Windows.Forms.Label
    Friend WithEvents lbl基準位 As System.Windows.Forms.Label
    Friend WithEvents lbl用紙種 As System.Windows.Forms.Label
    Friend WithEvents lblセン As System.Windows.Forms.Label
    Friend WithEvents lblｶｯﾄ動作 As System.Windows.Forms.Label
    Friend WithEvents lbl排出ｶｯﾄ As System.Windows.Forms.Label
    ''' <summary>
    ''' Multi-row grid sheet from the GrapeCity ElTabelle library, declared WithEvents so Handles
    ''' clauses can attach to it.
    ''' </summary>
    Friend WithEvents mrsLBCNT As GrapeCity.Win.ElTabelle.MultiRowSheet

End Class
