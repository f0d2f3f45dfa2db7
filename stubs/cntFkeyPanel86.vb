' Stand-in for cntFkeyPanel86.cntFkeyPanel86, the function-key panel of a company control library
' that no package registry serves. Written from its callers in src/ (listed in the README,
' "Layout"). It sits at the foot of a form: a message line and a progress bar on top, twelve key
' buttons (F1 to F12, or F13 to F24 while Shift is held) below, grouped 4-4-4.
' The form fills the mcntFP* arrays (index 1 to 24 = F1 to F24) and calls cntsubFP_Disp to show
' them; a pressed key (cntFkey_Down_Chk) or a clicked button raises cntFkey_Down when enabled.

Namespace cntFkeyPanel86

    Public Class cntFkeyPanel86
        Inherits System.Windows.Forms.UserControl

        Private Const C_KEYS As Integer = 12        '一度に表示するキーの数
        Private Const C_MAXKEY As Integer = 24      'F1～F24

        ''' <summary>The key with this number (1 = F1 ... 24 = F24) was pressed or clicked.</summary>
        Public Event cntFkey_Down(ByVal e As Integer)

        'キーごとの情報（添字 1～24 = F1～F24）
        Public mcntFPintF_FUNC(C_MAXKEY) As Boolean         '使用可否
        Public mcntFPstrL_NAME(C_MAXKEY) As String          'キー名（"F1" など）
        Public mcntFPstrB_NAME(C_MAXKEY) As String          'ボタン名（"終了" など）
        Public mcntFPcolBColor(C_MAXKEY) As Color           '背景色
        Public mcntFPcolFColor(C_MAXKEY) As Color           '文字色
        Public mcntFPstrMsg As String                       'メッセージ
        Public mcntFPintPbar(1) As Integer                  'プログレス (0):全件数 (1):処理件数

        Private lblMsg As Label
        Private pbrBar As ProgressBar
        Private btnKey(C_KEYS - 1) As FkeyButton
        Private mintShift As Integer = 0                    '表示中のキーのずれ（0:F1～ 12:F13～）
        Private mfrmOwner As Form                           'Shift の押し離しを見るフォーム

        ''' <summary>A key button that never takes the focus, so the form's boxes keep it.</summary>
        Private Class FkeyButton
            Inherits Button

            Public Sub New()
                MyBase.New()
                Me.SetStyle(ControlStyles.Selectable, False)
                Me.TabStop = False
            End Sub
        End Class

        Public Sub New()
            MyBase.New()

            lblMsg = New Label
            lblMsg.Name = "lblMsg"
            lblMsg.BorderStyle = BorderStyle.Fixed3D
            lblMsg.TextAlign = ContentAlignment.MiddleLeft
            lblMsg.AutoEllipsis = True
            Me.Controls.Add(lblMsg)

            pbrBar = New ProgressBar
            pbrBar.Name = "pbrBar"
            pbrBar.Minimum = 0
            pbrBar.Maximum = 100
            pbrBar.Value = 0
            Me.Controls.Add(pbrBar)

            Dim i As Integer
            For i = 0 To C_KEYS - 1
                btnKey(i) = New FkeyButton
                btnKey(i).Name = "btnKey" & (i + 1)
                btnKey(i).Tag = i + 1
                btnKey(i).TextAlign = ContentAlignment.MiddleCenter
                btnKey(i).UseMnemonic = False
                AddHandler btnKey(i).Click, AddressOf subKey_Click
                Me.Controls.Add(btnKey(i))
            Next

            'パネル自身もフォーカスを取らない（無効なキーや隙間をクリックしても入力欄のまま）
            Me.SetStyle(ControlStyles.Selectable, False)
            Me.TabStop = False
            Me.Size = New Size(796, 99)

            mcntFP_Init()
            subKey_Draw(0)
        End Sub

        ''' <summary>Clears every key (disabled, no names, default colours), the message and the progress.</summary>
        Public Sub mcntFP_Init()
            Dim i As Integer
            For i = 0 To C_MAXKEY
                mcntFPintF_FUNC(i) = False
                mcntFPstrL_NAME(i) = ""
                mcntFPstrB_NAME(i) = ""
                mcntFPcolBColor(i) = SystemColors.Control
                mcntFPcolFColor(i) = SystemColors.ControlText
            Next
            mcntFPstrMsg = ""
            mcntFPintPbar(0) = 0
            mcntFPintPbar(1) = 0
        End Sub

        ''' <summary>
        ''' Shows part of the panel: 1 = the twelve key buttons (F13 to F24 while Shift is held),
        ''' 5 = the message mcntFPstrMsg, 6 = the progress mcntFPintPbar(1) of mcntFPintPbar(0).
        ''' </summary>
        Public Sub cntsubFP_Disp(ByVal intMode As Integer)
            Select Case intMode
                Case 1
                    If fncShift() Then
                        subKey_Draw(C_KEYS)
                    Else
                        subKey_Draw(0)
                    End If
                Case 5
                    lblMsg.Text = mcntFPstrMsg
                    lblMsg.Refresh()
                Case 6
                    subPbar_Draw()
            End Select
        End Sub

        ''' <summary>
        ''' Raises cntFkey_Down(n) when key n is enabled. While Shift is held F1 to F12 stand for
        ''' F13 to F24.
        ''' </summary>
        Public Sub cntFkey_Down_Chk(ByVal intKey As Integer)
            If intKey >= 1 And intKey <= C_KEYS Then
                If fncShift() Then intKey += C_KEYS
            End If
            If intKey < 1 Or intKey > C_MAXKEY Then Exit Sub
            If mcntFPintF_FUNC(intKey) = False Then Exit Sub
            RaiseEvent cntFkey_Down(intKey)
        End Sub

        Private Shared Function fncShift() As Boolean
            Return (Control.ModifierKeys And Keys.Shift) = Keys.Shift
        End Function

        '12 個のボタンに F(intShift+1)～F(intShift+12) を表示する
        Private Sub subKey_Draw(ByVal intShift As Integer)
            Dim i As Integer
            Dim n As Integer
            mintShift = intShift
            For i = 0 To C_KEYS - 1
                n = intShift + i + 1
                btnKey(i).Text = mcntFPstrL_NAME(n) & vbCrLf & mcntFPstrB_NAME(n)
                '使えないキーは地の色にして、使えるキーと見分けやすくする
                If mcntFPcolBColor(n).IsEmpty Or mcntFPintF_FUNC(n) = False Then
                    btnKey(i).BackColor = SystemColors.Control
                Else
                    btnKey(i).BackColor = mcntFPcolBColor(n)
                End If
                If mcntFPcolFColor(n).IsEmpty Then
                    btnKey(i).ForeColor = SystemColors.ControlText
                Else
                    btnKey(i).ForeColor = mcntFPcolFColor(n)
                End If
                btnKey(i).Enabled = mcntFPintF_FUNC(n)
            Next
        End Sub

        Private Sub subPbar_Draw()
            Dim intAll As Integer = mcntFPintPbar(0)
            Dim intNow As Integer = mcntFPintPbar(1)
            Dim intValue As Integer = 0
            If intAll > 0 And intNow > 0 Then
                If intNow >= intAll Then
                    intValue = 100
                Else
                    intValue = CInt(CLng(intNow) * 100 \ intAll)
                End If
            End If
            '長いループの中から呼ばれるので、値が変わったときだけ描き直す
            If pbrBar.Value <> intValue Then
                pbrBar.Value = intValue
                pbrBar.Refresh()
            End If
        End Sub

        Private Sub subKey_Click(ByVal sender As Object, ByVal e As EventArgs)
            cntFkey_Down_Chk(CInt(CType(sender, Control).Tag))
        End Sub

        '上段にメッセージとプログレス、下段に 4-4-4 のキーを、もらった大きさに並べる
        Protected Overrides Sub OnLayout(ByVal e As LayoutEventArgs)
            MyBase.OnLayout(e)
            If btnKey(C_KEYS - 1) Is Nothing Then Exit Sub

            Dim intW As Integer = Me.ClientSize.Width
            Dim intH As Integer = Me.ClientSize.Height
            Dim intM As Integer = 2                                 '外側の余白
            Dim intTopH As Integer = Math.Max(16, intH \ 4)         '上段の高さ
            Dim intPbarW As Integer = intW \ 4

            lblMsg.SetBounds(intM, intM, Math.Max(0, intW - intPbarW - intM * 3), intTopH - intM)
            pbrBar.SetBounds(intW - intPbarW - intM, intM + 2, Math.Max(0, intPbarW), Math.Max(0, intTopH - intM - 4))

            Dim intGap As Integer = 2                               'ボタン間
            Dim intGroupGap As Integer = 10                         'グループ間
            Dim intBtnY As Integer = intTopH + intM
            Dim intBtnH As Integer = Math.Max(0, intH - intBtnY - intM)
            Dim intFree As Integer = intW - intM * 2 - intGroupGap * 2 - intGap * 9
            Dim intBtnW As Integer = Math.Max(0, intFree \ C_KEYS)
            Dim intX As Integer = intM + (intFree - intBtnW * C_KEYS) \ 2
            Dim i As Integer
            For i = 0 To C_KEYS - 1
                If i > 0 Then
                    If i Mod 4 = 0 Then
                        intX += intGroupGap
                    Else
                        intX += intGap
                    End If
                End If
                btnKey(i).SetBounds(intX, intBtnY, intBtnW, intBtnH)
                intX += intBtnW
            Next
        End Sub

        'Shift を押している間は F13～F24 を表示する（フォームの KeyPreview が True のとき）
        Protected Overrides Sub OnParentChanged(ByVal e As EventArgs)
            MyBase.OnParentChanged(e)
            subOwner_Set()
        End Sub

        Protected Overrides Sub OnHandleCreated(ByVal e As EventArgs)
            MyBase.OnHandleCreated(e)
            subOwner_Set()
        End Sub

        Private Sub subOwner_Set()
            Dim frm As Form = Me.FindForm()
            If frm Is mfrmOwner Then Exit Sub
            If mfrmOwner IsNot Nothing Then
                RemoveHandler mfrmOwner.KeyDown, AddressOf subOwner_KeyDown
                RemoveHandler mfrmOwner.KeyUp, AddressOf subOwner_KeyUp
                RemoveHandler mfrmOwner.EnabledChanged, AddressOf subOwner_EnabledChanged
            End If
            mfrmOwner = frm
            If mfrmOwner IsNot Nothing Then
                AddHandler mfrmOwner.KeyDown, AddressOf subOwner_KeyDown
                AddHandler mfrmOwner.KeyUp, AddressOf subOwner_KeyUp
                AddHandler mfrmOwner.EnabledChanged, AddressOf subOwner_EnabledChanged
            End If
        End Sub

        Private Sub subOwner_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs)
            If e.KeyCode = Keys.ShiftKey And mintShift = 0 Then
                subKey_Draw(C_KEYS)
            End If
        End Sub

        Private Sub subOwner_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs)
            If e.KeyCode = Keys.ShiftKey And mintShift <> 0 Then
                subKey_Draw(0)
            End If
        End Sub

        '無効の間（パスワード入力中など）に離した Shift は届かないので、有効になったとき描き直す
        Private Sub subOwner_EnabledChanged(ByVal sender As Object, ByVal e As EventArgs)
            cntsubFP_Disp(1)
        End Sub

    End Class

End Namespace
