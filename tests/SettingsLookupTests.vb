''' <summary>F17 設定（パスワード）、モード 0 の商品検索（F12 選択）</summary>
Public Class SettingsLookupTests

    Private Shared Function OpenSettings(ByVal strPassWord As String, ByRef blnEnabled As Boolean) As DialogWatcher
        Dim w As New DialogWatcher
        Dim enabled As Boolean
        w.OnForm = Function(f As Form)
                       If TypeOf f Is cls共通処理.FrmPassWord Then
                           f.Controls.OfType(Of TextBox).First.Text = strPassWord
                           CType(f.AcceptButton, Button).PerformClick()
                           Return True
                       End If
                       Return False
                   End Function
        Dim frm = StartForm()
        Ui.PressKey(frm, 17)
        '設定画面はモードレス：閉じるまで待つ
        For i = 1 To 50
            Dim frm設定 = Application.OpenForms.OfType(Of FrmSYOHN_Out_設定).FirstOrDefault
            If frm設定 Is Nothing Then Exit For
            If frm設定.Enabled Then enabled = True : Ui.PressKey(frm設定, 1)
            Ui.Pump(100)
        Next
        frm.Close()
        w.Dispose()
        blnEnabled = enabled
        Return w
    End Function

    <Fact>
    Public Sub F17_with_a_wrong_password_ends_the_settings_screen()
        Ui.Run(Sub()
                   Prepare()
                   Dim blnEnabled As Boolean
                   Dim w = OpenSettings("1", blnEnabled)
                   Assert.Equal({"パスワードが違います。処理を終了します。"}, w.Messages)
                   Assert.False(blnEnabled)
               End Sub)
    End Sub

    <Fact>
    Public Sub F17_with_the_super_password_opens_the_settings_screen_until_F1()
        Ui.Run(Sub()
                   Prepare()
                   Dim blnEnabled As Boolean
                   Dim w = OpenSettings("1234", blnEnabled)
                   Assert.Empty(w.Messages)
                   Assert.True(blnEnabled)
                   Assert.Empty(Application.OpenForms.OfType(Of FrmSYOHN_Out_設定))
               End Sub)
    End Sub

    <Fact>
    Public Sub Mode_0_hands_back_the_chosen_product_on_F12()
        Ui.Run(Sub()
                   Prepare()
                   Dim db = OpenDb()
                   Dim flags(gintMax画面項目) As Boolean
                   For i = 1 To gintMax画面項目
                       flags(i) = (i <> EXC_併売ｺｰﾄﾞ)
                   Next
                   Dim frm As New mFrmSYOHN_Out With {.CommDB = db, .mintInMode = 0, .mintInKaisya = 1, .mintInTenpo = 1, .mintInMaster = 10, .mblnIn有効 = flags}
                   Show(frm)
                   Assert.Equal("商品マスタ検索（　一覧表示　）", Ui.Ctl(Of Label)(frm, "lblTITLE").Text)
                   Assert.Equal("4901,4902,4903,4904", GridCodes(frm))
                   Assert.True(FkeyEnabled(frm, 12))
                   Dim dgv = Ui.Ctl(Of DataGridView)(frm, "dgvBody")
                   Dim row = dgv.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells("CD").Value) = "4903")
                   dgv.CurrentCell = row.Cells(0)
                   Ui.PressKey(frm, 12)
                   Assert.True(frm.mblnOutFlag)
                   Assert.Equal(4903L, frm.mlngOutCD)
                   Assert.Equal("青りんご飴", frm.mstrOutNM)
                   Assert.False(frm.Visible)
                   db.mcnnMate.Close()
               End Sub)
    End Sub
End Class
