''' <summary>F17 設定（パスワード）、モード 0 の商品検索（F12 選択）</summary>
Public Class SettingsLookupTests

    ''' <summary>F17 でパスワード（Nothing はキャンセル）を答え、設定画面が開けば F1 で閉じる</summary>
    Private Shared Function OpenSettings(ByVal strPassWord As String, ByRef blnEnabled As Boolean, ByRef blnClosed As Boolean) As DialogWatcher
        ' The watcher is created before the form so its timer is already running when F17 opens
        ' the modal password form; OnForm handles only that form and returns False for every other
        ' form, so those are offered again on the next tick.
        Dim w As New DialogWatcher
        w.OnForm = Function(f As Form)
                       If TypeOf f Is cls共通処理.FrmPassWord Then
                           f.Controls.OfType(Of TextBox).First.Text = strPassWord
                           ' Returning True tells the watcher the form is handled, so it stays in
                           ' its done set and is not answered twice.
                           CType(If(strPassWord Is Nothing, f.CancelButton, f.AcceptButton), Button).PerformClick()
                           Return True
                       End If
                       Return False
                   End Function
        Dim frm = StartForm()
        Ui.PressKey(frm, 17)
        '設定画面はモードレス：閉じるまで待つ
        blnEnabled = False
        blnClosed = False
        ' The loop polls at most 50 times, pumping 100 ms each time, which gives about five
        ' seconds plus the pump inside PressKey. A missing settings form ends the loop with
        ' blnClosed True. An open but disabled form is waited on. The first enabled one gets F1
        ' and sets blnEnabled.
        For i = 1 To 50
            Dim frm設定 = Application.OpenForms.OfType(Of FrmSYOHN_Out_設定).FirstOrDefault
            If frm設定 Is Nothing Then blnClosed = True : Exit For
            If frm設定.Enabled Then blnEnabled = True : Ui.PressKey(frm設定, 1)
            Ui.Pump(100)
        Next
        ' Any settings form still open after polling is enabled and closed so it does not carry
        ' into the next test; ToList copies the list first because Close changes OpenForms.
        For Each frm設定 In Application.OpenForms.OfType(Of FrmSYOHN_Out_設定).ToList
            frm設定.Enabled = True
            frm設定.Close()
        Next
        frm.Close()
        ' The watcher's timer is stopped before returning, but its Messages list stays readable by
        ' the caller.
        w.Dispose()
        Return w
    End Function

    <Fact>
    Public Sub F17_with_a_wrong_password_ends_the_settings_screen()
        Ui.Run(Sub()
                   Prepare()
                   Dim blnEnabled, blnClosed As Boolean
                   ' "1" is expected to fail: one wrong-password message, the settings form never
                   ' enabled, and gone within the polling window.
                   Dim w = OpenSettings("1", blnEnabled, blnClosed)
                   Assert.Equal({"パスワードが違います。処理を終了します。"}, w.Messages)
                   Assert.False(blnEnabled)
                   Assert.True(blnClosed)
               End Sub)
    End Sub

    <Fact>
    Public Sub F17_cancelled_is_refused_even_with_no_super_password_in_the_settings()
        Ui.Run(Sub()
                   Prepare()
                   Dim strIni = Path.Combine(Dir, "INI", "CommDB.xml")
                   ' The original bytes are kept because Prepare reloads and saves this same file
                   ' without adding the node back, so the removal would leak into later tests
                   ' without the restore in Finally.
                   Dim bytSaved = File.ReadAllBytes(strIni)
                   Dim xml As New Xml.XmlDocument
                   xml.Load(strIni)
                   Dim node = xml.SelectSingleNode("/CommDB/XmlSuperPassWord")
                   node.ParentNode.RemoveChild(node)
                   xml.Save(strIni)
                   Try
                       Dim blnEnabled, blnClosed As Boolean
                       ' Nothing makes OpenSettings click Cancel on the password form.
                       Dim w = OpenSettings(Nothing, blnEnabled, blnClosed)
                       Assert.Equal({"パスワードが違います。処理を終了します。"}, w.Messages)
                       Assert.False(blnEnabled)
                   Finally
                       File.WriteAllBytes(strIni, bytSaved)
                   End Try
               End Sub)
    End Sub

    <Fact>
    Public Sub F17_with_the_super_password_opens_the_settings_screen_until_F1()
        Ui.Run(Sub()
                   Prepare()
                   Dim blnEnabled, blnClosed As Boolean
                   ' With "1234", no message box may appear, and the settings form must become
                   ' enabled and then close on F1.
                   Dim w = OpenSettings("1234", blnEnabled, blnClosed)
                   Assert.Empty(w.Messages)
                   Assert.True(blnEnabled)
                   Assert.True(blnClosed)
               End Sub)
    End Sub

    ''' <summary>モード 0（会社 1・店舗 1 の商品検索）を intOff の列だけ外して開く</summary>
    Private Shared Function ShowLookup(ByVal db As clsCommDB.mclsCommDB, ByVal intOff As Integer) As mFrmSYOHN_Out
        ' Index 0 of the flags array is left False. Indexes 1 to gintMax画面項目 are all True except
        ' intOff. For example, intOff = EXC_仕入先1 turns off only that item. A value outside that
        ' range leaves every item on.
        Dim flags(gintMax画面項目) As Boolean
        For i = 1 To gintMax画面項目
            flags(i) = (i <> intOff)
        Next
        Dim frm As New mFrmSYOHN_Out With {.CommDB = db, .mintInMode = 0, .mintInKaisya = 1, .mintInTenpo = 1, .mintInMaster = 10, .mblnIn有効 = flags}
        ' Show returns only after Shown, so the first search has already filled the grid.
        Show(frm)
        Return frm
    End Function

    <Fact>
    Public Sub Mode_0_without_supplier_1_lists_and_writes_the_EOS_code_of_the_passed_store()
        Ui.Run(Sub()
                   Prepare(options:={{73, 1}}, extra:={"INSERT INTO EOSCD VALUES (1, 1, 0, 4902, 777)"})
                   ' Setting the global store to 0 leaves store 1, passed through ShowLookup, as
                   ' the only store the lookup is given.
                   gintTenpo = 0
                   Dim db = OpenDb()
                   Dim strFile = Path.Combine(Dir, "CSV", "lookup.csv")
                   ' Deleting any earlier CSV first means a stale file cannot satisfy the read
                   ' below.
                   File.Delete(strFile)
                   Using w As New DialogWatcher With {.SaveFileName = strFile}
                       Dim frm = ShowLookup(db, EXC_仕入先1)
                       ' 4905 belongs to store 2 and 4906 has a deletion date, so only four codes
                       ' are listed.
                       Assert.Equal("4901,4902,4903,4904", GridCodes(frm))
                       ' F8 opens the save dialog, which the watcher answers with strFile, and the
                       ' CSV is written there.
                       Ui.PressKey(frm, 8)
                       Dim lines = File.ReadAllLines(strFile, Text.Encoding.GetEncoding("Shift_JIS"))
                       ' The line for 4902 must carry 777 in its third field, the value from the
                       ' EOSCD row inserted in Prepare.
                       Assert.Equal("777", lines.Single(Function(l) l.StartsWith("4902,")).Split(","c)(2))
                       frm.Close()
                   End Using
                   db.mcnnMate.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub Mode_0_hands_back_the_chosen_product_on_F12()
        Ui.Run(Sub()
                   Prepare()
                   Dim db = OpenDb()
                   ' This hides the 併売ｺｰﾄﾞ item instead of the supplier item, so the same four
                   ' codes are listed.
                   Dim frm = ShowLookup(db, EXC_併売ｺｰﾄﾞ)
                   Assert.Equal("商品マスタ検索（　一覧表示　）", Ui.Ctl(Of Label)(frm, "lblTITLE").Text)
                   Assert.Equal("4901,4902,4903,4904", GridCodes(frm))
                   Assert.True(FkeyEnabled(frm, 12))
                   Dim dgv = Ui.Ctl(Of DataGridView)(frm, "dgvBody")
                   Dim row = dgv.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells("CD").Value) = "4903")
                   ' Selection is made by setting the current cell to the first cell of the 4903
                   ' row before F12.
                   dgv.CurrentCell = row.Cells(0)
                   Ui.PressKey(frm, 12)
                   ' The result comes back through mblnOutFlag, mlngOutCD and mstrOutNM. The form
                   ' is hidden rather than closed, so these fields stay readable.
                   Assert.True(frm.mblnOutFlag)
                   Assert.Equal(4903L, frm.mlngOutCD)
                   Assert.Equal("青りんご飴", frm.mstrOutNM)
                   Assert.False(frm.Visible)
                   db.mcnnMate.Close()
               End Sub)
    End Sub
End Class
