Imports System.Reflection
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' テスト用の UI スレッド：フォームはすべてこのスレッドで作り、動かす
''' </summary>
Public NotInheritable Class Ui
    ''' <summary>
    ''' Work for the UI thread is queued here, and one thread runs each action in the order it was
    ''' added.
    ''' </summary>
    Private Shared ReadOnly mQueue As New Concurrent.BlockingCollection(Of Action)

    Shared Sub New()
        ' Every form is created and driven on this single thread. It uses STA, which WinForms
        ' needs, and runs in the background so it does not keep the test process alive.
        Dim thr As New Thread(Sub()
                                  For Each act In mQueue.GetConsumingEnumerable()
                                      act()
                                  Next
                              End Sub)
        thr.IsBackground = True
        thr.SetApartmentState(ApartmentState.STA)
        thr.Start()
    End Sub

    ''' <summary>act を UI スレッドで実行し、例外はそのまま返す</summary>
    Public Shared Sub Run(ByVal act As Action)
        Dim err As Exception = Nothing
        Dim done As New ManualResetEventSlim
        ' Exceptions are caught on the UI thread so the consumer loop survives them. They are
        ' stored and rethrown to the caller, wrapped, with the original as the inner exception.
        mQueue.Add(Sub()
                       Try
                           act()
                       Catch ex As Exception
                           err = ex
                       Finally
                           done.Set()
                       End Try
                   End Sub)
        ' The caller blocks until the action finishes. An action still running after 180 seconds
        ' becomes a TimeoutException, while the UI thread keeps running it.
        If Not done.Wait(TimeSpan.FromSeconds(180)) Then Throw New TimeoutException("UI thread")
        If err IsNot Nothing Then Throw New Exception(err.Message, err)
    End Sub

    ''' <summary>溜まったメッセージを処理する</summary>
    Public Shared Sub Pump(Optional ByVal ms As Integer = 200)
        Dim sw = Diagnostics.Stopwatch.StartNew()
        ' DoEvents runs at least once, even for ms = 0, and then repeats every 10 ms until ms has
        ' passed.
        Do
            Application.DoEvents()
            Thread.Sleep(10)
        Loop While sw.ElapsedMilliseconds < ms
    End Sub

    ''' <summary>画面上のコントロールを名前で探す</summary>
    Public Shared Function Ctl(Of T As Control)(ByVal frm As Control, ByVal name As String) As T
        ' The search covers all descendants. A missing name throws on index 0, and when names
        ' repeat the first match is returned.
        Return CType(frm.Controls.Find(name, True)(0), T)
    End Function

    ''' <summary>画面上のある型のコントロールを画面の順にすべて</summary>
    Public Shared Function All(Of T As Control)(ByVal root As Control) As List(Of T)
        Dim lst As New List(Of T)
        ' Each control is added before its own children, depth first in Controls order, so "First"
        ' means the first in that walk.
        For Each c As Control In root.Controls
            If TypeOf c Is T Then lst.Add(CType(c, T))
            lst.AddRange(All(Of T)(c))
        Next
        Return lst
    End Function

    ''' <summary>ファンクションキーを押す（フォームの KeyDown と同じくパネルに渡す）</summary>
    Public Shared Sub PressKey(ByVal frm As Form, ByVal key As Integer)
        ' The key goes straight to the function panel's key check instead of through a window
        ' message, followed by a default 200 ms pump.
        Ctl(Of cntFkeyPanel86.cntFkeyPanel86)(frm, "CntFP").cntFkey_Down_Chk(key)
        Pump()
    End Sub
End Class

''' <summary>
''' モーダル画面（メッセージボックス、保存ダイアログ、パスワード、マスタ検索、印刷）に人の代わりに答える
''' </summary>
Public Class DialogWatcher
    Implements IDisposable

    '表示されたメッセージ
    Public ReadOnly Messages As New List(Of String)
    'メッセージボックスへの答え
    Public MsgAnswer As DialogResult = DialogResult.OK
    '保存ダイアログに入れるファイル名（Nothing はキャンセル）
    Public SaveFileName As String
    'その他のモーダル画面への対応（True を返すと処理済み）
    Public OnForm As Func(Of Form, Boolean)
    '開いたモーダル画面の型名
    Public ReadOnly Seen As New List(Of String)

    ''' <summary>
    ''' A WinForms timer ticks on the UI thread whenever messages are pumped, including inside the
    ''' modal loop of a dialog, so it can answer dialogs opened during a key press.
    ''' </summary>
    Private ReadOnly mTimer As New System.Windows.Forms.Timer With {.Interval = 150}
    ''' <summary>
    ''' Forms already answered are remembered so a dialog still visible on a later tick is not
    ''' answered twice.
    ''' </summary>
    Private ReadOnly mDone As New HashSet(Of Form)

    Public Sub New()
        AddHandler mTimer.Tick, AddressOf subTick
        mTimer.Start()
    End Sub

    Private Sub subTick(ByVal sender As Object, ByVal e As EventArgs)
        ' OpenForms is copied first because answering a dialog can close it and change the
        ' collection mid-loop.
        For Each frm As Form In New ArrayList(Application.OpenForms)
            If Not frm.Modal OrElse Not frm.Visible OrElse mDone.Contains(frm) Then Continue For
            mDone.Add(frm)
            Seen.Add(frm.GetType.Name)
            Select Case frm.GetType.Name
                Case "MessageBoxForm"
                    ' The message text is read from a private field by name, so this depends on
                    ' the internal layout of the message box form.
                    Messages.Add(CStr(frm.GetType.GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(frm)))
                    frm.DialogResult = MsgAnswer
                Case "DialogForm"
                    If SaveFileName Is Nothing Then
                        frm.DialogResult = DialogResult.Cancel
                    Else
                        ' The file name box is taken to be the first plain ComboBox, matched by
                        ' exact type, with DropDown style on the save dialog.
                        Dim cbo = frm.Controls.OfType(Of ComboBox).First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown AndAlso c.GetType Is GetType(ComboBox))
                        cbo.Text = SaveFileName
                        CType(frm.AcceptButton, Button).PerformClick()
                    End If
                Case Else
                    If OnForm Is Nothing OrElse Not OnForm(frm) Then mDone.Remove(frm) : Seen.RemoveAt(Seen.Count - 1)
            End Select
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Stopping the timer ends all answering; Messages and Seen keep what was gathered.
        mTimer.Stop()
        mTimer.Dispose()
    End Sub
End Class
