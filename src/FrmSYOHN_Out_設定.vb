' Sets up the function-key panel when the form is shown, then asks for a password before the form
' can be used. The shown handler enables F1 (終了), F3 (中止) and F12 (実行) on CntFP, copies the
' panel's enabled flags into Fkey and draws the panel. It then runs sub処理開始, which closes the form
' on a wrong password. KeyDown turns F1–F12 into panel numbers 1–12 and hands them to CntFP, which
' raises cntFkey_Down back into this form; there only F1 closes the form.
Imports cntFkeyPanel86
Imports cls共通処理


Public Class FrmSYOHN_Out_設定

#Region "variable"

    ''' <summary>
    ''' Indexed by key number 1–24 to match the panel's arrays; element 0 is never filled by the
    ''' copy loop.
    ''' </summary>
    Private Fkey(24) As Boolean
    Const F終了 As Integer = 1
    Const F中止 As Integer = 3
    Const F実行 As Integer = 12

#End Region

    Private Sub FrmSYOHN_Out_設定_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown

        CntFP.mcntFP_Init()

        '次回用に必要なファンクションをTRUEにする
        CntFP.mcntFPintF_FUNC(0) = True

        'ファンクションキー適用条件設定
        CntFP.mcntFPintF_FUNC(F終了) = True
        CntFP.mcntFPstrL_NAME(F終了) = "F" & F終了
        CntFP.mcntFPstrB_NAME(F終了) = "終了"
        CntFP.mcntFPcolBColor(F終了) = Color.LightCoral
        CntFP.mcntFPcolFColor(F終了) = Color.Black

        CntFP.mcntFPintF_FUNC(F中止) = True
        CntFP.mcntFPstrL_NAME(F中止) = "F" & F中止
        CntFP.mcntFPstrB_NAME(F中止) = "中止"
        CntFP.mcntFPcolBColor(F中止) = Color.LightPink
        CntFP.mcntFPcolFColor(F中止) = Color.Red

        CntFP.mcntFPintF_FUNC(F実行) = True
        CntFP.mcntFPstrL_NAME(F実行) = "F" & F実行
        CntFP.mcntFPstrB_NAME(F実行) = "実行"
        CntFP.mcntFPcolBColor(F実行) = Color.WhiteSmoke
        CntFP.mcntFPcolFColor(F実行) = Color.DarkGreen

        Dim i As Integer
        ' Takes a snapshot of the panel's enabled flags after the three keys are set, so Fkey(1),
        ' Fkey(3) and Fkey(12) are True.
        For i = 1 To 24
            Fkey(i) = CntFP.mcntFPintF_FUNC(i)
        Next
        CntFP.cntsubFP_Disp(1)

        ' The password check runs only after the panel is drawn, so the keys are visible behind
        ' the dialog.
        sub処理開始()

    End Sub

    Private Sub FrmSYOHN_Out_設定_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If (e.KeyCode >= System.Windows.Forms.Keys.F1 And _
               e.KeyCode <= System.Windows.Forms.Keys.F12) = True Then
            '押されたファンクションキーだけ処理をする
            CntFP.cntFkey_Down_Chk(e.KeyCode - (Keys.F1 - 1))
        End If
    End Sub

    Private Sub CntFP_cntFkey_Down(ByVal e As Integer) Handles CntFP.cntFkey_Down
        Select Case e
            Case F終了
                '終了
                Me.Close()
            Case F中止
                '中止
            Case F実行
                '実行
        End Select
    End Sub

#Region "◆ 処理開始関数 ◆"

    Private Sub sub処理開始()
        gobjPassWord.ShowDialog()

        ' Compares the number entered in the shared password dialog with the configured super
        ' password; any mismatch ends the form.
        If gobjPassWord.mintPassWord <> gintIniSuperPassWord Then
            MsgBox("パスワードが違います。処理を終了します。")
            ' Mono closes no disabled form, and this one is designed disabled.
            Me.Enabled = True
            Me.Close()
        Else
            Me.Enabled = True
        End If
    End Sub

#End Region

End Class
