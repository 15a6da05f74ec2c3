Imports System.Reflection
Imports System.Threading

'=============================================================================
'   テスト用 : Sub Main を別スレッドで起動し、画面を操作する
'=============================================================================
Friend Class 画面
    Implements IDisposable

    ''' <summary>
    ''' Main form of the program under test, found by type name; Ui, 部品 and キー default to it.
    ''' </summary>
    Public ReadOnly Form As Form
    Private ReadOnly mthMain As Thread
    ''' <summary>
    ''' Instance members of any visibility, so reflection reaches private controls and fields and
    ''' protected methods.
    ''' </summary>
    Private Const Flags As BindingFlags = BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic

    Public Sub New()
        ' Forms already open before start-up, so a form left from an earlier test is not taken as
        ' this one.
        Dim lst前 As List(Of Form) = Application.OpenForms.Cast(Of Form).ToList()
        mthMain = New Thread(AddressOf MT1226.modMT1226.Main)
        ' WinForms needs an STA thread; as a background thread it cannot keep the test process
        ' alive.
        mthMain.SetApartmentState(ApartmentState.STA)
        mthMain.IsBackground = True
        mthMain.Start()
        Form = 待つ(Function() Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(frm) frm.GetType().Name = "mFrmMT1226" AndAlso Not lst前.Contains(frm)))
        待つ(Function() Ui(Function() CStr(部品(Of Object)("CntHP").mcntHP_NAME(9)) <> ""))
    End Sub

    '条件が満たされるまで待つ（10 秒）
    Public Shared Function 待つ(Of T)(ByVal fnc As Func(Of T)) As T
        ' Polls every 50 ms against a 10-second deadline. On timeout, the message lists the open
        ' forms.
        Dim dtmEnd As Date = Now.AddSeconds(10)
        Do
            Dim objValue As T = fnc()
            ' Nothing and Boolean False both count as not yet met, so one helper serves both
            ' lookups and conditions. For example, 開いている画面 returns Nothing until the dialog is
            ' visible.
            If objValue IsNot Nothing AndAlso Not objValue.Equals(False) Then Return objValue
            If Now > dtmEnd Then Throw New TimeoutException(画面一覧())
            Thread.Sleep(50)
        Loop
    End Function

    Private Shared Function 画面一覧() As String
        Return String.Join(";", Application.OpenForms.Cast(Of Form).Select(Function(f) f.GetType().Name & ":" & f.Visible & ":" & f.Text & ":" & CStr(f.GetType().GetField("msgbox_text", Flags)?.GetValue(f))))
    End Function

    Public Shared Function 開いている画面(ByVal strType As String) As Form
        ' Copies the collection first, so forms opening or closing on the UI thread do not disturb
        ' the loop; the first visible match wins.
        For Each frm As Form In Application.OpenForms.Cast(Of Form).ToArray()
            If frm.GetType().Name = strType AndAlso frm.Visible Then Return frm
        Next
        Return Nothing
    End Function

    '画面のスレッドで実行（10 秒で打ち切り）
    Public Function Ui(Of T)(ByVal fnc As Func(Of T)) As T
        ' Uses BeginInvoke with a bounded wait instead of Invoke, so a blocked UI thread gives a
        ' TimeoutException after 10 seconds. EndInvoke returns Object, hence the cast.
        Dim ar As IAsyncResult = Form.BeginInvoke(fnc)
        If Not ar.AsyncWaitHandle.WaitOne(10000) Then Throw New TimeoutException(画面一覧())
        Return CType(Form.EndInvoke(ar), T)
    End Function

    Public Sub Ui(ByVal act As Action)
        Ui(Function()
               act()
               Return True
           End Function)
    End Sub

    'モーダル画面を開く操作（戻りを待たない）
    Public Sub 非同期(ByVal act As Action)
        ' No wait: an action that shows a modal box keeps the delegate running until the box
        ' closes, so Ui would time out.
        Form.BeginInvoke(act)
    End Sub

    '画面の Private メンバー
    Public Function 部品(Of T)(ByVal strName As String, Optional ByVal obj As Object = Nothing) As T
        obj = If(obj, Form)
        ' Tries a property first, then a field; if neither exists, GetField returns Nothing and
        ' GetValue throws. The read is not marshalled, so callers wrap control access in Ui.
        Dim pi As PropertyInfo = obj.GetType().GetProperty(strName, Flags)
        If pi IsNot Nothing Then Return CType(pi.GetValue(obj), T)
        Return CType(obj.GetType().GetField(strName, Flags).GetValue(obj), T)
    End Function

    Public Function 文字(ByVal strName As String) As String
        Return Ui(Function() 部品(Of Control)(strName).Text)
    End Function

    'ダイアログの後の値（期待値になるまで待ち、最後の値を返す）
    Public Function 後(Of T)(ByVal fnc As Func(Of T), ByVal objExpected As T) As T
        Dim objValue As T
        Dim dtmEnd As Date = Now.AddSeconds(10)
        Do
            objValue = Ui(fnc)
            If Equals(objValue, objExpected) OrElse Now > dtmEnd Then Return objValue
            Thread.Sleep(50)
        Loop
    End Function

    'キー押下（KeyPreview の画面へ）
    Public Sub キー(ByVal key As Keys, Optional ByVal frm As Control = Nothing)
        ' Invokes the protected OnKeyDown directly, so KeyDown handlers run synchronously with no
        ' window message; it must run on the UI thread.
        GetType(Control).GetMethod("OnKeyDown", Flags).Invoke(If(frm, Form), {New KeyEventArgs(key)})
    End Sub

    '本物のキーと同じ道筋で、フォーカスのある項目（明細の編集中はその入力欄）へキーと文字を送る
    Public Sub 打つ(ParamArray objKeys() As Object)
        For Each objKey As Object In objKeys
            If TypeOf objKey Is Keys Then
                送る(CType(objKey, Keys), Nothing)
            Else
                ' Each character is sent separately, with its uppercase code used as the virtual
                ' key: 'a' gives 65 (Keys.A) and '1' gives 49 (Keys.D1).
                For Each chr As Char In CStr(objKey)
                    送る(CType(AscW(Char.ToUpper(chr)), Keys), chr)
                Next
            End If
        Next
    End Sub

    'キーを押すと明細が編集に入ってフォーカスが移るので、文字はその後のフォーカスへ送る
    Private Sub 送る(ByVal key As Keys, ByVal chr As Char)
        Dim ctl As Control = フォーカス項目()
        ' &H100 is WM_KEYDOWN. PreProcessMessage gives dialog keys such as Tab, Enter and the
        ' arrows the first chance, and True means the key was consumed.
        Dim msg As Message = Message.Create(ctl.Handle, &H100, New IntPtr(key), IntPtr.Zero)
        If ctl.PreProcessMessage(msg) Then Exit Sub
        GetType(Control).GetMethod("WndProc", Flags).Invoke(ctl, {msg})
        ' For a Keys argument, 打つ passes Nothing, which is ChrW(0), so only the key-down is sent.
        If chr = Nothing Then Exit Sub
        ' Focus is looked up again because the key-down may have opened a cell editor. &H102 is
        ' WM_CHAR, carrying the character itself.
        ctl = フォーカス項目()
        GetType(Control).GetMethod("WndProc", Flags).Invoke(ctl, {Message.Create(ctl.Handle, &H102, New IntPtr(AscW(chr)), IntPtr.Zero)})
    End Sub

    'フォーカスを持つ項目（Mono では ActiveControl が遅れることがある）
    Private Function フォーカス項目() As Control
        Dim ctl As Control = Form
        ' Walks down through the child that contains focus until it reaches the focused control;
        ' if the chain runs out, ActiveControl is used.
        Do Until ctl Is Nothing OrElse ctl.Focused
            ctl = ctl.Controls.Cast(Of Control).FirstOrDefault(Function(ctlChild) ctlChild.ContainsFocus)
        Loop
        Return If(ctl, Form.ActiveControl)
    End Function

    'Shift を押しながらキー
    Public Sub Shiftキー(ByVal key As Keys)
        キー(Keys.ShiftKey)
        キー(key Or Keys.Shift)
    End Sub

    'ダイアログが開くのを待つ
    Public Function ダイアログ(ByVal strType As String) As Form
        Return 待つ(Function() 開いている画面(strType))
    End Function

    'ダイアログが開いて入力できるまで待つ
    Public Function 入力待ち(ByVal strType As String) As Form
        Dim frm As Form = ダイアログ(strType)
        待つ(Function() Ui(Function() frm.ActiveControl IsNot Nothing AndAlso frm.ActiveControl.Focused))
        Return frm
    End Function

    'パスワード画面に入力して Enter
    Public Sub パスワード(ByVal strPassWord As String)
        Dim frm As Form = 入力待ち("frmPassWord")
        Ui(Sub()
               Dim txt As TextBox = frm.Controls.OfType(Of TextBox).First()
               txt.Text = strPassWord
               キー(Keys.Enter, txt)
           End Sub)
    End Sub

    '検索画面で一覧のコードを選んで Enter
    Public Sub 検索選択(ByVal strCd As String)
        Dim frm As Form = 入力待ち("frmMASTER_GET")
        Ui(Sub()
               Dim lvw As ListView = frm.Controls.OfType(Of ListView).First()
               ' First throws if no item's text equals the code.
               lvw.Items.Cast(Of ListViewItem).First(Function(itm) itm.Text = strCd).Selected = True
               キー(Keys.Enter, frm)
           End Sub)
    End Sub

    '項目に入力して Enter
    Public Sub 入力(ByVal strName As String, ByVal strText As String)
        Dim txt As TextBox = 部品(Of TextBox)(strName)
        ' Has no Ui wrapper of its own, so callers run it inside Ui.
        txt.Focus()
        txt.Text = strText
        GetType(Control).GetMethod("OnKeyDown", Flags).Invoke(txt, {New KeyEventArgs(Keys.Enter)})
    End Sub

    '未登録のコードを入れて新規にする（他の項目へ移れるように）
    Public Sub 新規コード(ByVal intCd As Integer)
        ' Deleting the code's LBCNT rows makes the entry new, whatever earlier tests left.
        DB.実行("DELETE FROM LBCNT WHERE CD = @P0", intCd)
        Ui(Sub() 入力("txtラベルコード", CStr(intCd)))
    End Sub

    'メッセージボックスの文を返し、ボタンを押す
    Public Function メッセージ(Optional ByVal strButton As String = "OK") As String
        Dim frm As Form = 待つ(Function() 開いている画面("MessageBoxForm"))
        Dim strText As String = Ui(Function()
                                       ' The text is read from the private msgbox_text field
                                       ' before the click, while the form still exists. The button
                                       ' is matched by its exact caption.
                                       Dim strMsg As String = CStr(frm.GetType().GetField("msgbox_text", Flags).GetValue(frm))
                                       frm.Controls.OfType(Of Button).First(Function(btn) btn.Text = strButton).PerformClick()
                                       Return strMsg
                                   End Function)
        '閉じて呼び出し元の処理が続くまで
        待つ(Function() Not Application.OpenForms.Cast(Of Form).Contains(frm))
        Return strText
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        If 開いている画面("MessageBoxForm") IsNot Nothing Then メッセージ()
        'ダイアログが閉じきってから閉じる
        待つ(Function() Application.OpenForms.Cast(Of Form).All(Function(frm) frm Is Form OrElse Not frm.Visible))
        ' Close runs on the form's thread and is skipped if the test already closed the form, as
        ' F1 does.
        If Not Form.IsDisposed Then Ui(Sub() Form.Close())
        '閉じたこと。Mono ではメッセージループが終わらずに残ることがあり、残ると次の画面の X のイベントを横取りするので止める
        待つ(Function() Form.IsDisposed)
        If Not mthMain.Join(1000) Then mthMain.Abort()
    End Sub

End Class
