' Sets up a search-and-output form for product data and runs its first query as soon as the form
' is shown. The Shown handler fills cntTextBox with the From/To range boxes and attaches focus
' handlers to them. It then configures the function-key panel, saves the key states into Fkey,
' builds the SQL and calls fcGet_Exec. sub検索処理 repeats the build-and-query part for later
' searches. fcGet_Exec runs mstrSQL, handles empty and very large results, binds gDBTable to
' dgvBody, and clears the panel's "extracting" message on its normal exit paths.
Imports System.Data.OleDb
Imports NnsTextBox.NnsTextBox

Partial Public Class mFrmSYOHN_Out
    Inherits System.Windows.Forms.Form

    'データ項目列

    '************************
    ' イベント処理
    '************************
    Private Sub mFrmSYOHN_Out_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' i serves as the loop counter both for attaching the handlers and for the Fkey backup
        ' loop.
        Dim i As Integer

        'テキストボックスオブジェクト配列に参照をセットする
        '項目開始
        cntTextBox(1) = txt01日付From
        ' Indices 1 to 30 hold the From boxes and index 0 is left unset; the handler loop starts
        ' at 1 and so skips it.
        cntTextBox(2) = txt02時間From
        cntTextBox(3) = txt03店舗From
        cntTextBox(4) = txt04大分類From
        cntTextBox(5) = txt05分類From
        cntTextBox(6) = txt06部門From
        cntTextBox(7) = txt07仕入From
        cntTextBox(8) = txt08メーカーFrom
        cntTextBox(9) = txt09クラスFrom
        cntTextBox(10) = txt10商品From
        cntTextBox(11) = txt11担当From
        cntTextBox(12) = txt12顧客From
        cntTextBox(13) = txt13客層From
        cntTextBox(14) = txt14酒級From
        cntTextBox(15) = txt15レジ番号From
        cntTextBox(16) = txt16棚番号From
        cntTextBox(17) = txt17端末番号From
        cntTextBox(18) = txt18区分From
        cntTextBox(19) = txt19振替区分From
        cntTextBox(20) = txt20伝票番号From
        cntTextBox(21) = txt21特売From
        cntTextBox(22) = txt22委託From
        cntTextBox(23) = txt23移動先店舗From
        cntTextBox(24) = txt24年月From
        cntTextBox(25) = txt25伝票日付From
        cntTextBox(26) = txt26入荷日付From
        cntTextBox(27) = txt27発注日付From
        cntTextBox(28) = txt28ダミー1From
        cntTextBox(29) = txt29ダミー2From
        cntTextBox(30) = txt30ダミー3From
        '   *******    
        cntTextBox(31) = txt01日付To
        ' Each To box sits 30 places after its From partner, so index n pairs with index n+30; for
        ' example, store From is 3 and store To is 33.
        cntTextBox(32) = txt02時間To
        cntTextBox(33) = txt03店舗To
        cntTextBox(34) = txt04大分類To
        cntTextBox(35) = txt05分類To
        cntTextBox(36) = txt06部門To
        cntTextBox(37) = txt07仕入To
        cntTextBox(38) = txt08メーカーTo
        cntTextBox(39) = txt09クラスTo
        cntTextBox(40) = txt10商品To
        cntTextBox(41) = txt11担当To
        cntTextBox(42) = txt12顧客To
        cntTextBox(43) = txt13客層To
        cntTextBox(44) = txt14酒級To
        cntTextBox(45) = txt15レジ番号To
        cntTextBox(46) = txt16棚番号To
        cntTextBox(47) = txt17端末番号To
        cntTextBox(48) = txt18区分To
        cntTextBox(49) = txt19振替区分To
        cntTextBox(50) = txt20伝票番号To
        cntTextBox(51) = txt21特売To
        cntTextBox(52) = txt22委託To
        cntTextBox(53) = txt23移動先店舗To
        cntTextBox(54) = txt24年月To
        cntTextBox(55) = txt25伝票日付To
        cntTextBox(56) = txt26入荷日付To
        cntTextBox(57) = txt27発注日付To
        cntTextBox(58) = txt28ダミー1To
        cntTextBox(59) = txt29ダミー2To
        cntTextBox(60) = txt30ダミー3To

        '# テキストボックスイベント設定 #
        For i = 1 To cntTextBox.Length - 1
            'テキストボックスから抜けた場合のイベント
            AddHandler cntTextBox(i).Leave, AddressOf subTextBox_Leave
            'テキストボックスに入った場合のイベント
            AddHandler cntTextBox(i).GotFocus, AddressOf subTextBox_GotFocus
        Next

        'フォームのテキストにプログラムＩＤとプログラムバージョンを表示
        Me.Text = gstrPGMID & Space(1) & gstrVER

        'ファンクションキーコントロール初期化
        CntFP.mcntFP_Init()
        ' Slot 0 is enabled here before the named keys are set one by one.
        CntFP.mcntFPintF_FUNC(0) = True
        'ファンクションキーコントロール　初期化
        'F1（終了）キー
        CntFP.mcntFPintF_FUNC(F終了) = True
        ' The key label is "F" followed by the constant's value, so it follows whatever number F終了
        ' holds.
        CntFP.mcntFPstrL_NAME(F終了) = "F" & F終了
        CntFP.mcntFPstrB_NAME(F終了) = "終了"
        CntFP.mcntFPcolBColor(F終了) = Color.LightCoral
        CntFP.mcntFPcolFColor(F終了) = Color.Black

        'F3（中止）キー
        CntFP.mcntFPintF_FUNC(F中止) = False
        ' The cancel key starts disabled.
        CntFP.mcntFPstrL_NAME(F中止) = "F" & F中止
        CntFP.mcntFPstrB_NAME(F中止) = "中止"
        CntFP.mcntFPcolBColor(F中止) = Color.LightPink
        CntFP.mcntFPcolFColor(F中止) = Color.Red

        'F5（表示）キー
        CntFP.mcntFPintF_FUNC(F印刷) = True
        ' The key held in F印刷 is labelled 表示, and its colours come from the global 表示 colour
        ' settings.
        CntFP.mcntFPstrL_NAME(F印刷) = "F" & F印刷
        CntFP.mcntFPstrB_NAME(F印刷) = "表示"
        CntFP.mcntFPcolBColor(F印刷) = gcolB表示
        CntFP.mcntFPcolFColor(F印刷) = gcolF表示

        'F6（即印字）キー
        CntFP.mcntFPintF_FUNC(F即印刷) = True
        CntFP.mcntFPstrL_NAME(F即印刷) = "F" & F即印刷
        CntFP.mcntFPstrB_NAME(F即印刷) = "即印字"
        CntFP.mcntFPcolBColor(F即印刷) = gcolB即印字
        CntFP.mcntFPcolFColor(F即印刷) = gcolF即印字

        'F7（ＰＤＦ）キー
        CntFP.mcntFPintF_FUNC(FＰＤＦ) = True
        CntFP.mcntFPstrL_NAME(FＰＤＦ) = "F" & FＰＤＦ
        CntFP.mcntFPstrB_NAME(FＰＤＦ) = "ＰＤＦ"
        CntFP.mcntFPcolBColor(FＰＤＦ) = gcolBＰＤＦ
        CntFP.mcntFPcolFColor(FＰＤＦ) = gcolFＰＤＦ
        'F8（ＣＳＶ）キー
        CntFP.mcntFPintF_FUNC(FＣＳＶ) = True
        CntFP.mcntFPstrL_NAME(FＣＳＶ) = "F" & FＣＳＶ
        CntFP.mcntFPstrB_NAME(FＣＳＶ) = "ＣＳＶ"
        CntFP.mcntFPcolBColor(FＣＳＶ) = gcolBＣＳＶ
        CntFP.mcntFPcolFColor(FＣＳＶ) = gcolFＣＳＶ

        'F11（検索）キー
        CntFP.mcntFPintF_FUNC(F検索) = True
        CntFP.mcntFPstrL_NAME(F検索) = "F" & F検索
        CntFP.mcntFPstrB_NAME(F検索) = "検索"
        CntFP.mcntFPcolBColor(F検索) = Color.LightGray
        CntFP.mcntFPcolFColor(F検索) = Color.Black
        'F12（選択）キー
        CntFP.mcntFPintF_FUNC(F選択) = False
        CntFP.mcntFPstrL_NAME(F選択) = "F" & F選択
        CntFP.mcntFPstrB_NAME(F選択) = "選択"
        CntFP.mcntFPcolBColor(F選択) = Color.WhiteSmoke
        CntFP.mcntFPcolFColor(F選択) = Color.DarkGreen
        'F13（担当者）キー
        CntFP.mcntFPintF_FUNC(F担当) = False
        CntFP.mcntFPstrL_NAME(F担当) = "F" & F担当
        CntFP.mcntFPstrB_NAME(F担当) = "担当者"
        CntFP.mcntFPcolBColor(F担当) = Color.LightGray
        CntFP.mcntFPcolFColor(F担当) = Color.Black
        'F17（設定）キー
        CntFP.mcntFPintF_FUNC(F設定) = False
        CntFP.mcntFPstrL_NAME(F設定) = "F" & F設定
        CntFP.mcntFPstrB_NAME(F設定) = "設定"
        CntFP.mcntFPcolBColor(F設定) = Color.LightGray
        CntFP.mcntFPcolFColor(F設定) = Color.Black

        'ファンクションキー情報退避
        For i = 1 To 24
            ' Saves the enabled flags for keys 1 to 24 so subFkey_Function can restore them;
            ' fcGet_Exec later changes Fkey(F選択) according to the result.
            Fkey(i) = CntFP.mcntFPintF_FUNC(i)
        Next

        ' Redraws the function-key panel in display mode 1.
        CntFP.cntsubFP_Disp(1)

        ' The same gintEOSCD = 1 switch also makes fcGet_Exec fill the EOSCD column.
        If gintEOSCD = 1 Then
            SubEOSCD_初期処理()
        End If

        Call sub画面初期化()

        ' Clears the cancel flag, which KeyDown sets when Up is pressed in mTxtBox.
        mblnChk_Cancel = False
        Call subTANTO_Get(False)

        '有効をセット
        gbln有効 = mblnIn有効

        ' subNewSQL_Set has to run before subEdit_Selection; the three SQL parts are combined only
        ' after both have run.
        subNewSQL_Set(mintInMaster)
        'SQL編集
        subEdit_Selection()

        ' A space is placed between the main and WHERE parts, but the WHERE and ORDER parts are
        ' joined with nothing between them.
        mstrSQL = mstrSQL_Main & Space(1) & mstrSQL_Where & mstrSQL_Order
        'データ取得
        If mintSyohnTenpoLock = 0 And CInt(txt03店舗From.Text) = 0 Then
            ' When mintSyohnTenpoLock is 0 and the store From value is 0, no query runs; the store
            ' inputs are enabled and focused so the user can enter a store.
            MsgBox("店舗を指定してください。", vbOKOnly, Nothing)
            txt03店舗From.Enabled = True
            cbo03店舗_F.Enabled = True  '20170227
            txt03店舗From.Focus()
            Exit Sub
        Else
            ' Otherwise the store inputs are locked, and fcGet_Exec reads txt03店舗From when it
            ' looks up EOS codes.
            txt03店舗From.Enabled = False
            cbo03店舗_F.Enabled = False  '20170227
            If fcGet_Exec() = True Then
                subChangeState(1)
                dgvBody.Select()
                ' fcGet_Exec returns True only after it has bound a table with at least one row,
                ' so Rows(0) exists here.
                dgvBody.Rows(0).Cells(0).Selected = True
            End If
        End If

    End Sub

    ''' <summary>
    ''' Restores the function-key flags from the Fkey snapshot and redraws the panel.
    ''' </summary>
    Private Sub subFkey_Function()
        Dim i As Integer
        'ファンクションキー情報復元
        For i = 1 To 24
            CntFP.mcntFPintF_FUNC(i) = Fkey(i)
        Next

        CntFP.cntsubFP_Disp(1)
    End Sub

    Private Sub subTextBox_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Selects all the text so that typing replaces it; the box's Tag indexes gudt項目Data for
        ' the memo shown in lblMemo1.
        CType(sender, TextBox).SelectAll()
        subメモ設定(CInt(CType(sender, TextBox).Tag))
    End Sub

    Private Sub subTextBox_Leave(ByVal sender As Object, ByVal e As System.EventArgs)
        lblMemo1.Text = ""
        ' Records whichever control is active when the box loses focus.
        mconCONTROL = Me.ActiveControl
    End Sub

    Private Sub subメモ設定(ByVal intTag As Integer)
        lblMemo1.Text = gudt項目Data(intTag).mstrMemo1
    End Sub

    Private Sub mFrmSYOHN_Out_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim intCurTag As Integer

        If e.KeyCode = Keys.ShiftKey Then
            'Shift
        ElseIf e.KeyCode >= Keys.F1 And e.KeyCode <= Keys.F24 Then
            ' Turns F1 to F24 into 1 to 24 by subtracting Keys.F1 - 1; for example, F5 becomes 5.
            CntFP.cntFkey_Down_Chk(e.KeyCode - (Keys.F1 - 1))
        ElseIf e.KeyCode = Keys.Home Then
            ' Home acts only when the focused control's entry in gudt項目Data has mintHome greater
            ' than 0.
            intCurTag = CInt(Me.ActiveControl.Tag)
            '移動行列だったらHOME動作実行
            If gudt項目Data(intCurTag).mintHome > 0 Then
                subHome_Key_Down(intCurTag)
            End If
        ElseIf e.KeyCode = Keys.Up Then
            ' Up pressed in mTxtBox sets the cancel flag before focus moves back one control.
            If Me.ActiveControl.Name = "mTxtBox" Then
                mblnChk_Cancel = True
            End If
            Me.SelectNextControl(Me.ActiveControl, False, True, True, True)
        ElseIf e.KeyCode = Keys.Down Then
            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
        ElseIf e.KeyCode = Keys.PageUp Then
            ' PageUp goes to mTxtBox, or to the control after it when mTxtBox is disabled;
            ' PageDown goes to the control before mTxtBox.
            If mTxtBox.Enabled = True Then
                mTxtBox.Focus()
            Else
                Me.SelectNextControl(mTxtBox, True, True, True, True)
            End If
        ElseIf e.KeyCode = Keys.PageDown Then
            Me.SelectNextControl(mTxtBox, False, True, True, True)
        End If
    End Sub

    Private Sub mFrmSYOHN_Out_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        If e.KeyCode = Keys.ShiftKey Then
            'ファンクションキー情報の表示
            CntFP.cntsubFP_Disp(1)
        End If
        ' Every key-up is marked handled; releasing Shift also redraws the panel.
        e.Handled = True
    End Sub

    ''' <summary>
    ''' Unlike the Shown path, this clears mstrSQL and mstrSQL_Where before rebuilding them and
    ''' makes no store check.
    ''' </summary>
    Private Sub sub検索処理()
        '有効をセット
        gbln有効 = mblnIn有効
        mstrSQL = ""
        mstrSQL_Where = ""
        subNewSQL_Set(mintInMaster)
        'SQL編集
        subEdit_Selection()
        mstrSQL = mstrSQL_Main & Space(1) & mstrSQL_Where & mstrSQL_Order
        'データ取得
        If (fcGet_Exec() = True) Then
            subChangeState(1)
            dgvBody.Select()
            dgvBody.Rows(0).Cells(0).Selected = True
        End If

    End Sub

    Private Function fcGet_Exec() As Boolean

        Dim intRow As Integer
        Dim intTenpo As Integer
        Dim lngCD As Long
        'フォームのメセージラベルに"抽出中"メッセージ を表示
        Me.Refresh()
        ' Shows "extracting" in panel mode 5 and refreshes the panel so the message appears before
        ' the query runs.
        CntFP.mcntFPstrMsg = "抽出中です。"
        CntFP.cntsubFP_Disp(5)
        CntFP.Refresh()

        '##検索##
        If gobjSyohn.fncSQL_DataTable_EXEC(mstrSQL) = True Then
            gDBTable = gobjSyohn.mDBTable
            ' The grid stays hidden while it is rebound and reappears only on success.
            dgvBody.Visible = False

            ' In mode 0 the select key is enabled once data come back; a zero-row result disables
            ' it again.
            If mintInMode = 0 Then
                'データが表示されたら次行入力可
                Fkey(F選択) = True
            End If

            If gDBTable.Rows.Count = 0 Then
                Fkey(F選択) = False
                ' The no-data message is shown only if message 15 can be read.
                If gobjCommDB.FncGET_MSG(15, 15) = True Then
                    MsgBox(gobjCommDB.mstrMsg_1)
                End If

                ' Focus returns to the store box when mintInTenpo is 0, otherwise to the
                ' department box.
                If mintInTenpo = 0 Then
                    txt03店舗From.Focus()
                Else
                    txt06部門From.Focus()
                End If

                'フォームのメセージラベルのメッセージをクリア
                CntFP.mcntFPstrMsg = ""
                CntFP.cntsubFP_Disp(5)
                CntFP.Refresh()
                Return False
            ElseIf gDBTable.Rows.Count >= 1000 Then
                ' For 1000 or more rows, a warning is built from three message lookups, with the
                ' count padded to seven digits (1234 becomes "0001234"); if any lookup fails, no
                ' prompt appears and binding goes ahead.
                If gobjCommDB.FncGET_MSG(18, 19) = True Then
                    Dim msg1 As String = gobjCommDB.mstrMsg_1
                    Dim msg2 As String = gobjCommDB.mstrMsg_2

                    If gobjCommDB.FncGET_MSG(45, 46) = True Then
                        Dim msg3 As String = gobjCommDB.mstrMsg_1
                        Dim msg4 As String = gobjCommDB.mstrMsg_2

                        If gobjCommDB.FncGET_MSG(47, 0) = True Then
                            Dim msg5 As String = gobjCommDB.mstrMsg_1

                            Dim msg As String = msg1 + vbCrLf + msg3 +
                            Format(gDBTable.Rows.Count, "0000000") +
                            msg4 + vbCrLf + msg2 + vbCrLf + msg5

                            ' Any answer other than Yes resets the screen and leaves with the
                            ' function's default False, without clearing the panel message.
                            If MsgBoxResult.Yes <> MsgBox(msg, vbYesNo, "警告") Then
                                sub画面初期化()
                                Exit Function
                            End If
                        End If
                    End If
                End If
            End If

            ' The grid columns are set up only while mblnDataGridSet is False.
            If mblnDataGridSet = False Then
                Call subデータグリッド編集()
            End If


            ' The grid width is set to a fixed 792 before binding.
            dgvBody.Width = 792

            dgvBody.DataSource = gDBTable

            If gintEOSCD = 1 Then
                ' For each row, the EOS code is looked up from the store From value and the row's
                ' CD, then written as "#0".
                For intRow = 0 To dgvBody.Rows.Count - 1
                    intTenpo = CInt(txt03店舗From.Text)
                    lngCD = CLng(dgvBody.Rows(intRow).Cells("CD").Value)
                    dgvBody.Rows(intRow).Cells("EOSCD").Value = Format(FncEOSCD_Get(intTenpo, lngCD), "#0")
                Next intRow
            End If

            dgvBody.Visible = True
            dgvBody.Focus()
            'フォームのメセージラベルのメッセージをクリア
            CntFP.mcntFPstrMsg = ""
            CntFP.cntsubFP_Disp(5)
            CntFP.Refresh()

            Return True
        Else
            'フォームのメセージラベルのメッセージをクリア
            CntFP.mcntFPstrMsg = ""
            CntFP.cntsubFP_Disp(5)
            CntFP.Refresh()
            ' When the query itself fails, the message is cleared and False is returned, leaving
            ' the grid as it was.
            Return False
        End If
    End Function

End Class
