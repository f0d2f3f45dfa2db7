' Handles LostFocus for the From and To code boxes of the range filters numbered 03 to 09, and
' turns a typed code into the name shown in the label beside each box. Each handler skips its
' checks when a home-key restore, a cancel or the box's own error is pending. Otherwise it fills a
' blank box with the default from gudt項目Data, or cuts the code to a fixed width and looks it up by
' integer key in a shared DataTable. The To handlers then check numerically that From does not
' exceed To and report the result through CntFP. The form-level flags mintHomeFlag, mstrCd, mstrNm
' and mblnChk_Cancel are set outside these handlers before focus leaves a box, and they are
' consumed here, while mblnERR_On reports the outcome of the latest pass.
Imports System.Data.OracleClient
Partial Public Class mFrmSYOHN_Out
    Inherits System.Windows.Forms.Form

    '****************************************************************
    '   店舗     ：03項目
    '   大分類   ：04項目
    '   分類     ：05項目
    '   部門     ：06項目
    '   仕入先   ：07項目
    '   メーカー ：08項目
    '   クラス   ：09項目
    '****************************************************************

    '**********************************************************
    '*　五十音用Object
    '**********************************************************

    '**********************************************************
    '*　汎用Object
    '**********************************************************

    '**********************************************************
    '*  エンターキーでの移動
    '**********************************************************



    '■ＬＯＳＴＦＯＣＵＳＩＮＧのイベントプロシージャ
    '* 機能　　 ：変更中の名称などを表示する
    '*　-----------------------------------------------　


    '============================================================
    '  03:店舗CD 至
    '------------------------------------------------------------

    Private Sub txt03店舗To_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt03店舗To.LostFocus

        ' Cleared on entry so that mblnERR_On reports only what this pass finds; the blank-entry
        ' and range-error paths below set it back to True.
        mblnERR_On = False
        ' Stores Me.ActiveControl in the form-level mconCONTROL; every handler in this file does
        ' the same on entry.
        mconCONTROL = Me.ActiveControl

        'リターンキーでボタンがクリックされている時（フォーカスの移動無し）
        If mintHomeFlag = 1 Then        'ホームキーでCLICKのとき
            ' Home-key path: the code and name held in mstrCd and mstrNm are written straight into
            ' the box and its label, bypassing the table lookup below.
            Me.txt03店舗To.Text = mstrCd
            Me.lbl03店舗NmTo.Text = mstrNm
            ' Cleared at once so the restore applies to one LostFocus only; otherwise the next box
            ' to lose focus would also take mstrCd and mstrNm.
            mintHomeFlag = 0
            ' Skips the lookup, but the range check at the label still compares the restored code
            ' against the From box.
            GoTo LostFocus_Out
        Else
            'キャンセルキーでCLICKの時の処理
            'NnsErrValue：エラー（True:エラー 未指定:エラーでない）
            If mblnChk_Cancel = True Or Me.txt03店舗To.NnsErrValue = True Then GoTo LostFocus_Out

            ' In Visual Basic an empty string also equals Nothing, so a box cleared to "" takes
            ' this branch too.
            If Me.txt03店舗To.Text = Nothing Then
                'データが入力されていない時
                Me.txt03店舗To.Text = gudt項目Data(C_店舗).mlngInitTo                'gudt項目Data（） 項目ファイル（形体定義含む）
                ' Focus is sent back and the error flag is raised, so a blank entry is not passed
                ' over silently even though a default value has now been filled in.
                Me.txt03店舗To.Focus()
                mblnERR_On = True

            Else
                ' Rows.Find is given a one-element key array, matching a table whose primary key
                ' is a single column.
                Dim fkey(0) As Object
                ' Only the first five characters are converted to an integer: "123456" gives
                ' 12345, and "00012" gives 12. A non-numeric prefix makes CInt throw; the
                ' NnsErrValue test above skips this block when the box reports its own error.
                fkey(0) = CInt(Mid(Me.txt03店舗To.Text, 1, 5))
                ' Rows.Find returns Nothing when no row in gdtbTenpo has this key.
                Dim dtTMP As DataRow = gdtbTenpo.Rows.Find(fkey)
                If dtTMP Is Nothing Then
                    ' Unknown code: the label is blanked so it does not keep showing the name of
                    ' an earlier code.
                    Me.lbl03店舗NmTo.Text = ""

                    '全体処理なら 「ＺＺＺＺＺＺ」 表示
                    If Me.txt03店舗To.Text = "99999" Then Me.lbl03店舗NmTo.Text = ""

                Else
                    ' Known code: the NM column supplies the name shown beside the box.
                    Me.lbl03店舗NmTo.Text = dtTMP("NM").ToString
                End If
            End If
        End If

' Every path reaches this label, including the home-key restore and the cancel skip, so the range
' check always runs when the To box loses focus. The check compares the two codes as numbers, so
' 5 to 10 is a valid range.
LostFocus_Out:

        '項目の大小チェック
        If Val(Me.txt03店舗From.Text) > Val(Me.txt03店舗To.Text) Then
            ' From is greater than To. The message is fetched from gobjCommDB, and only when
            ' FncGET_MSG returns True does mstrMsg_1 replace CntFP.mcntFPstrMsg. Otherwise the
            ' earlier text stays and is shown again.
            With gobjCommDB
                If .FncGET_MSG(16, 16) = True Then CntFP.mcntFPstrMsg = .mstrMsg_1

            End With
            ' The same display call with the same argument 5 is made in both branches, so the
            ' message area is refreshed whether the range is valid or not.
            CntFP.cntsubFP_Disp(5)
            ' Focus goes back to the To box whichever end was edited, and the error flag is raised
            ' for the caller.
            Me.txt03店舗To.Focus()
            Me.mblnERR_On = True

        Else
            ' Valid range: the message text is emptied before the display call, which wipes any
            ' earlier range error.
            CntFP.mcntFPstrMsg = ""
            CntFP.cntsubFP_Disp(5)
        End If

        ' The cancel flag is consumed here on every path, so it suppresses the checks for a single
        ' LostFocus.
        mblnChk_Cancel = False

    End Sub


    '============================================================
    '  04:大分類 自
    '------------------------------------------------------------

    Private Sub txt04大分類From_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt04大分類From.LostFocus

        ' Reset on each pass; in the From handlers only the blank-entry branch can set it again,
        ' because they have no range check.
        mblnERR_On = False
        mconCONTROL = Me.ActiveControl

        'リターンキーでボタンがクリックされている時（フォーカスの移動無し）
        If mintHomeFlag = 1 Then        'ホームキーでCLICKのとき
            ' Uses the same mstrCd and mstrNm pair as the To handler. The restore goes to
            ' whichever box loses focus while mintHomeFlag is 1.
            Me.txt04大分類From.Text = mstrCd
            Me.lbl04大分類NmFrom.Text = mstrNm
            mintHomeFlag = 0
            ' Leads straight to the end: a From handler does nothing after the label except clear
            ' the cancel flag.
            GoTo LostFocus_Out
        Else
            'キャンセルキーでCLICKの時の処理
            'NnsErrValue：エラー（True:エラー 未指定:エラーでない）
            If mblnChk_Cancel = True Or Me.txt04大分類From.NnsErrValue = True Then GoTo LostFocus_Out

            ' A blank From box takes mlngInitFrom from the 大分類 entry of gudt項目Data, while the To
            ' box takes mlngInitTo from the same entry.
            If Me.txt04大分類From.Text = Nothing Then
                'データが入力されていない時
                Me.txt04大分類From.Text = gudt項目Data(C_大分類).mlngInitFrom                'gudt項目Data（） 項目ファイル（形体定義含む）
                Me.txt04大分類From.Focus()
                mblnERR_On = True

            Else
                ' 大分類 codes use four characters and are looked up in gdtbDbnri.
                Dim fkey(0) As Object
                ' Example: "0123" gives 123, and "12345" is first cut to "1234", giving 1234.
                fkey(0) = CInt(Mid(Me.txt04大分類From.Text, 1, 4))
                Dim dtTMP As DataRow = gdtbDbnri.Rows.Find(fkey)
                If dtTMP Is Nothing Then
                    Me.lbl04大分類NmFrom.Text = ""

                    '全体処理なら 「ＺＺＺＺＺＺ」 表示
                    If Me.txt04大分類From.Text = "0" Then Me.lbl04大分類NmFrom.Text = ""

                Else
                    ' The NM column of the matched gdtbDbnri row becomes the label text.
                    Me.lbl04大分類NmFrom.Text = dtTMP("NM").ToString
                End If
            End If
        End If

' The From/To comparison is not done here; it runs only when the matching To box loses focus, so a
' From value above To is not reported until then.
LostFocus_Out:

        ' Cleared even if it was already False, so the flag never carries over to the next box.
        mblnChk_Cancel = False

    End Sub


    '============================================================
    '  04:大分類 至
    '------------------------------------------------------------

    Private Sub txt04大分類To_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt04大分類To.LostFocus

        mblnERR_On = False
        mconCONTROL = Me.ActiveControl

        'リターンキーでボタンがクリックされている時（フォーカスの移動無し）
        If mintHomeFlag = 1 Then        'ホームキーでCLICKのとき
            ' Restores both the code and the label from the shared pair, so the name shown matches
            ' mstrNm and not a fresh lookup.
            Me.txt04大分類To.Text = mstrCd
            Me.lbl04大分類NmTo.Text = mstrNm
            mintHomeFlag = 0
            GoTo LostFocus_Out
        Else
            'キャンセルキーでCLICKの時の処理
            'NnsErrValue：エラー（True:エラー 未指定:エラーでない）
            If mblnChk_Cancel = True Or Me.txt04大分類To.NnsErrValue = True Then GoTo LostFocus_Out

            ' A blank To box is filled from mlngInitTo, and that value then takes part in the
            ' range check at the label.
            If Me.txt04大分類To.Text = Nothing Then
                'データが入力されていない時
                Me.txt04大分類To.Text = gudt項目Data(C_大分類).mlngInitTo                'gudt項目Data（） 項目ファイル（形体定義含む）
                Me.txt04大分類To.Focus()
                mblnERR_On = True

            Else
                Dim fkey(0) As Object
                ' Uses the same four-character cut as the From box, so both ends are keyed alike
                ' in gdtbDbnri.
                fkey(0) = CInt(Mid(Me.txt04大分類To.Text, 1, 4))
                Dim dtTMP As DataRow = gdtbDbnri.Rows.Find(fkey)
                If dtTMP Is Nothing Then
                    Me.lbl04大分類NmTo.Text = ""

                    '全体処理なら 「ＺＺＺＺＺＺ」 表示
                    If Me.txt04大分類To.Text = "9999" Then Me.lbl04大分類NmTo.Text = ""

                Else
                    Me.lbl04大分類NmTo.Text = dtTMP("NM").ToString
                End If
            End If
        End If

' Val compares numerically: From "0120" and To "0099" give 120 > 99, which is an error, while
' equal values pass.
LostFocus_Out:

        '項目の大小チェック
        If Val(Me.txt04大分類From.Text) > Val(Me.txt04大分類To.Text) Then
            With gobjCommDB
                ' The message text is replaced only when the lookup succeeds; the display call
                ' below runs either way.
                If .FncGET_MSG(16, 16) = True Then CntFP.mcntFPstrMsg = .mstrMsg_1

            End With
            CntFP.cntsubFP_Disp(5)
            ' Focus is returned to the To box so the range can be corrected there.
            Me.txt04大分類To.Focus()
            Me.mblnERR_On = True

        Else
            ' Emptying the text is what clears a range error left by an earlier pass.
            CntFP.mcntFPstrMsg = ""
            CntFP.cntsubFP_Disp(5)
        End If
        ' Consumes the cancel flag after the range check, so a cancelled pass still compares the
        ' two boxes.
        mblnChk_Cancel = False

    End Sub


    '============================================================
    '  05:分類 自
    '------------------------------------------------------------

    Private Sub txt05分類From_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt05分類From.LostFocus

        mblnERR_On = False
        mconCONTROL = Me.ActiveControl

        'リターンキーでボタンがクリックされている時（フォーカスの移動無し）
        If mintHomeFlag = 1 Then        'ホームキーでCLICKのとき
            Me.txt05分類From.Text = mstrCd
            Me.lbl05分類NmFrom.Text = mstrNm
            mintHomeFlag = 0
            ' After a restore, the From handler ends without a lookup or a comparison.
            GoTo LostFocus_Out
        Else
            'キャンセルキーでCLICKの時の処理
            'NnsErrValue：エラー（True:エラー 未指定:エラーでない）
            If mblnChk_Cancel = True Or Me.txt05分類From.NnsErrValue = True Then GoTo LostFocus_Out

            ' A blank box takes the branch default from gudt項目Data and is flagged as an error.
            If Me.txt05分類From.Text = Nothing Then
                'データが入力されていない時
                Me.txt05分類From.Text = gudt項目Data(C_分類).mlngInitFrom                'gudt項目Data（） 項目ファイル（形体定義含む）
                ' Focus is pulled back to the box that now holds the default value.
                Me.txt05分類From.Focus()
                mblnERR_On = True

            Else
                ' 分類 codes use four characters and are looked up in gdtbBunri.
                Dim fkey(0) As Object
                fkey(0) = CInt(Mid(Me.txt05分類From.Text, 1, 4))
                Dim dtTMP As DataRow = gdtbBunri.Rows.Find(fkey)
                If dtTMP Is Nothing Then
                    Me.lbl05分類NmFrom.Text = ""

                    '全体処理なら 「ＺＺＺＺＺＺ」 表示
                    If Me.txt05分類From.Text = "0" Then Me.lbl05分類NmFrom.Text = ""

                Else
                    Me.lbl05分類NmFrom.Text = dtTMP("NM").ToString
                End If
            End If
        End If

' From handlers end here with no range check.
LostFocus_Out:

        ' The cancel flag is cleared so the next LostFocus runs its checks.
        mblnChk_Cancel = False

    End Sub


    '============================================================
    '  05:分類 至
    '------------------------------------------------------------

    Private Sub txt05分類To_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt05分類To.LostFocus

        mblnERR_On = False
        mconCONTROL = Me.ActiveControl

        'リターンキーでボタンがクリックされている時（フォーカスの移動無し）
        If mintHomeFlag = 1 Then        'ホームキーでCLICKのとき
            ' The restored code is not looked up again, so the label shows mstrNm exactly as it
            ' was set.
            Me.txt05分類To.Text = mstrCd
            Me.lbl05分類NmTo.Text = mstrNm
            mintHomeFlag = 0
            GoTo LostFocus_Out
        Else
            'キャンセルキーでCLICKの時の処理
            'NnsErrValue：エラー（True:エラー 未指定:エラーでない）
            If mblnChk_Cancel = True Or Me.txt05分類To.NnsErrValue = True Then GoTo LostFocus_Out

            ' An empty To box gets mlngInitTo from the 分類 entry of gudt項目Data.
            If Me.txt05分類To.Text = Nothing Then
                'データが入力されていない時
                Me.txt05分類To.Text = gudt項目Data(C_分類).mlngInitTo                'gudt項目Data（） 項目ファイル（形体定義含む）
                Me.txt05分類To.Focus()
                mblnERR_On = True

            Else
                Dim fkey(0) As Object
                ' Four characters, as for the From box: "00451" is cut to "0045", giving 45.
                fkey(0) = CInt(Mid(Me.txt05分類To.Text, 1, 4))
                ' A key that is not found leaves dtTMP as Nothing, and the label is then blanked.
                Dim dtTMP As DataRow = gdtbBunri.Rows.Find(fkey)
                If dtTMP Is Nothing Then
                    Me.lbl05分類NmTo.Text = ""

                    '全体処理なら 「ＺＺＺＺＺＺ」 表示
                    If Me.txt05分類To.Text = "9999" Then Me.lbl05分類NmTo.Text = ""

                Else
                    Me.lbl05分類NmTo.Text = dtTMP("NM").ToString
                End If
            End If
        End If

' The codes are compared as numbers.
LostFocus_Out:
        '項目の大小チェック
        If Val(Me.txt05分類From.Text) > Val(Me.txt05分類To.Text) Then
            ' Same message fetch as the other To handlers; a False result leaves the previous text
            ' in place.
            With gobjCommDB
                If .FncGET_MSG(16, 16) = True Then CntFP.mcntFPstrMsg = .mstrMsg_1

            End With
            CntFP.cntsubFP_Disp(5)
            ' The To box takes focus back and mblnERR_On is raised.
            Me.txt05分類To.Focus()
            Me.mblnERR_On = True

        Else
            ' Clears the message when the 分類 range is in order.
            CntFP.mcntFPstrMsg = ""
            CntFP.cntsubFP_Disp(5)
        End If

        ' Clears the cancel flag on every path, including the home-key path.
        mblnChk_Cancel = False

    End Sub


    '============================================================
    '  06:部門 自
    '------------------------------------------------------------

    Private Sub txt06部門From_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt06部門From.LostFocus

        mblnERR_On = False
        mconCONTROL = Me.ActiveControl

        'リターンキーでボタンがクリックされている時（フォーカスの移動無し）
        If mintHomeFlag = 1 Then        'ホームキーでCLICKのとき
            ' Home-key restore for the From box of the 部門 range.
            Me.txt06部門From.Text = mstrCd
            Me.lbl06部門NmFrom.Text = mstrNm
            mintHomeFlag = 0
            GoTo LostFocus_Out
        Else
            'キャンセルキーでCLICKの時の処理
            'NnsErrValue：エラー（True:エラー 未指定:エラーでない）
            If mblnChk_Cancel = True Or Me.txt06部門From.NnsErrValue = True Then GoTo LostFocus_Out

            ' A blank entry gets mlngInitFrom from the 部門 entry of gudt項目Data.
            If Me.txt06部門From.Text = Nothing Then
                'データが入力されていない時
                Me.txt06部門From.Text = gudt項目Data(C_部門).mlngInitFrom                'gudt項目Data（） 項目ファイル（形体定義含む）
                Me.txt06部門From.Focus()
                mblnERR_On = True

            Else
                Dim fkey(0) As Object
                ' Keeps four characters before the integer conversion, so a longer entry is
                ' matched on its first four only.
                fkey(0) = CInt(Mid(Me.txt06部門From.Text, 1, 4))
                ' The key is looked up in gdtbBumon; Nothing means no department has this code.
                Dim dtTMP As DataRow = gdtbBumon.Rows.Find(fkey)
                If dtTMP Is Nothing Then
                    Me.lbl06部門NmFrom.Text = ""

                    '全体処理なら 「ＺＺＺＺＺＺ」 表示
                    If Me.txt06部門From.Text = "0" Then Me.lbl06部門NmFrom.Text = ""

                Else
                    Me.lbl06部門NmFrom.Text = dtTMP("NM").ToString
                End If
            End If
        End If

' The From box of the 部門 range is checked against To only when the To box loses focus.
LostFocus_Out:

        mblnChk_Cancel = False

    End Sub


    '============================================================
    '  06:部門 至
    '------------------------------------------------------------

    Private Sub txt06部門To_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt06部門To.LostFocus

        mblnERR_On = False
        mconCONTROL = Me.ActiveControl

        'リターンキーでボタンがクリックされている時（フォーカスの移動無し）
        If mintHomeFlag = 1 Then        'ホームキーでCLICKのとき
            ' Home-key restore for the To box; the range check below still runs with the restored
            ' code.
            Me.txt06部門To.Text = mstrCd
            Me.lbl06部門NmTo.Text = mstrNm
            mintHomeFlag = 0
            GoTo LostFocus_Out
        Else
            'キャンセルキーでCLICKの時の処理
            'NnsErrValue：エラー（True:エラー 未指定:エラーでない）
            If mblnChk_Cancel = True Or Me.txt06部門To.NnsErrValue = True Then GoTo LostFocus_Out

            ' The default from mlngInitTo is compared against From at the label.
            If Me.txt06部門To.Text = Nothing Then
                'データが入力されていない時
                Me.txt06部門To.Text = gudt項目Data(C_部門).mlngInitTo                'gudt項目Data（） 項目ファイル（形体定義含む）
                Me.txt06部門To.Focus()
                mblnERR_On = True

            Else
                Dim fkey(0) As Object
                ' Example: "0300" gives 300 as the key for gdtbBumon.
                fkey(0) = CInt(Mid(Me.txt06部門To.Text, 1, 4))
                Dim dtTMP As DataRow = gdtbBumon.Rows.Find(fkey)
                If dtTMP Is Nothing Then
                    Me.lbl06部門NmTo.Text = ""

                    '全体処理なら 「ＺＺＺＺＺＺ」 表示
                    If Me.txt06部門To.Text = "9999" Then Me.lbl06部門NmTo.Text = ""

                Else
                    Me.lbl06部門NmTo.Text = dtTMP("NM").ToString
                End If
            End If
        End If

' Val of an empty box is 0, so an empty From always passes against any non-negative To.
LostFocus_Out:
        '項目の大小チェック
        If Val(Me.txt06部門From.Text) > Val(Me.txt06部門To.Text) Then
            ' Message fetched only on an out-of-order range.
            With gobjCommDB
                If .FncGET_MSG(16, 16) = True Then CntFP.mcntFPstrMsg = .mstrMsg_1

            End With
            CntFP.cntsubFP_Disp(5)
            ' Focus returns to the To box for correction.
            Me.txt06部門To.Focus()
            Me.mblnERR_On = True

        Else
            ' The valid-range branch always clears the message area.
            CntFP.mcntFPstrMsg = ""
            CntFP.cntsubFP_Disp(5)
        End If

        ' Cancel flag consumed at the end of the handler.
        mblnChk_Cancel = False

    End Sub


    '============================================================
    '  07:仕入先 自
    '------------------------------------------------------------

    Private Sub txt07仕入From_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt07仕入From.LostFocus

        mblnERR_On = False
        mconCONTROL = Me.ActiveControl

        'リターンキーでボタンがクリックされている時（フォーカスの移動無し）
        If mintHomeFlag = 1 Then        'ホームキーでCLICKのとき
            ' Home-key restore for the supplier From box.
            Me.txt07仕入From.Text = mstrCd
            Me.lbl07仕入NmFrom.Text = mstrNm
            mintHomeFlag = 0
            GoTo LostFocus_Out
        Else
            'キャンセルキーでCLICKの時の処理
            'NnsErrValue：エラー（True:エラー 未指定:エラーでない）
            If mblnChk_Cancel = True Or Me.txt07仕入From.NnsErrValue = True Then GoTo LostFocus_Out

            ' A blank supplier From box is filled with mlngInitFrom and flagged.
            If Me.txt07仕入From.Text = Nothing Then
                'データが入力されていない時
                Me.txt07仕入From.Text = gudt項目Data(C_仕入).mlngInitFrom                'gudt項目Data（） 項目ファイル（形体定義含む）
                Me.txt07仕入From.Focus()
                mblnERR_On = True

            Else
                ' Supplier codes use six characters and are looked up in gdtbSiire.
                Dim fkey(0) As Object
                ' Supplier keys are the first six characters: "0012345" becomes "001234", giving
                ' 1234.
                fkey(0) = CInt(Mid(Me.txt07仕入From.Text, 1, 6))
                Dim dtTMP As DataRow = gdtbSiire.Rows.Find(fkey)
                ' When no supplier row matches, the label is cleared below.
                If dtTMP Is Nothing Then
                    Me.lbl07仕入NmFrom.Text = ""

                    '全体処理なら 「ＺＺＺＺＺＺ」 表示
                    If Me.txt07仕入From.Text = "0" Then Me.lbl07仕入NmFrom.Text = ""

                Else
                    Me.lbl07仕入NmFrom.Text = dtTMP("NM").ToString
                End If
            End If
        End If

' No comparison here; the supplier range is checked from the To handler.
LostFocus_Out:

        mblnChk_Cancel = False

    End Sub


    '============================================================
    '  07:仕入先 至
    '------------------------------------------------------------

    Private Sub txt07仕入To_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt07仕入To.LostFocus

        mblnERR_On = False
        mconCONTROL = Me.ActiveControl

        'リターンキーでボタンがクリックされている時（フォーカスの移動無し）
        If mintHomeFlag = 1 Then        'ホームキーでCLICKのとき
            ' Home-key restore for the supplier To box.
            Me.txt07仕入To.Text = mstrCd
            Me.lbl07仕入NmTo.Text = mstrNm
            mintHomeFlag = 0
            GoTo LostFocus_Out
        Else
            'キャンセルキーでCLICKの時の処理
            'NnsErrValue：エラー（True:エラー 未指定:エラーでない）
            If mblnChk_Cancel = True Or Me.txt07仕入To.NnsErrValue = True Then GoTo LostFocus_Out

            ' A blank box gets mlngInitTo from the 仕入 entry and is flagged as an error.
            If Me.txt07仕入To.Text = Nothing Then
                'データが入力されていない時
                Me.txt07仕入To.Text = gudt項目Data(C_仕入).mlngInitTo                'gudt項目Data（） 項目ファイル（形体定義含む）
                Me.txt07仕入To.Focus()
                mblnERR_On = True

            Else
                Dim fkey(0) As Object
                ' The same six-character cut as the From box keeps both ends comparable as keys.
                fkey(0) = CInt(Mid(Me.txt07仕入To.Text, 1, 6))
                ' The lookup uses gdtbSiire, the same table as the From handler.
                Dim dtTMP As DataRow = gdtbSiire.Rows.Find(fkey)
                If dtTMP Is Nothing Then
                    Me.lbl07仕入NmTo.Text = ""

                    '全体処理なら 「ＺＺＺＺＺＺ」 表示
                    If Me.txt07仕入To.Text = "999999" Then Me.lbl07仕入NmTo.Text = ""

                Else
                    Me.lbl07仕入NmTo.Text = dtTMP("NM").ToString
                End If
            End If
        End If

' The codes are compared as numbers.
LostFocus_Out:

        '項目の大小チェック
        If Val(Me.txt07仕入From.Text) > Val(Me.txt07仕入To.Text) Then
            ' Example: Val("000150") gives 150, so From "000150" with To "000100" is reported,
            ' while "000100" to "000150" passes.
            With gobjCommDB
                If .FncGET_MSG(16, 16) = True Then CntFP.mcntFPstrMsg = .mstrMsg_1

            End With
            CntFP.cntsubFP_Disp(5)
            ' Focus moves back to the supplier To box.
            Me.txt07仕入To.Focus()
            Me.mblnERR_On = True

        Else
            ' Clears the message when the supplier range is valid.
            CntFP.mcntFPstrMsg = ""
            CntFP.cntsubFP_Disp(5)
        End If
        mblnChk_Cancel = False

    End Sub


    '============================================================
    '  08:ﾒｰｶｰ 自
    '------------------------------------------------------------

    Private Sub txt08メーカーFrom_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt08メーカーFrom.LostFocus

        mblnERR_On = False
        mconCONTROL = Me.ActiveControl

        'リターンキーでボタンがクリックされている時（フォーカスの移動無し）
        If mintHomeFlag = 1 Then        'ホームキーでCLICKのとき
            ' Home-key restore for the maker From box.
            Me.txt08メーカーFrom.Text = mstrCd
            Me.lbl08メーカーNmFrom.Text = mstrNm
            mintHomeFlag = 0
            GoTo LostFocus_Out
        Else
            'キャンセルキーでCLICKの時の処理
            'NnsErrValue：エラー（True:エラー 未指定:エラーでない）
            If mblnChk_Cancel = True Or Me.txt08メーカーFrom.NnsErrValue = True Then GoTo LostFocus_Out

            ' A blank maker From box is filled from mlngInitFrom and flagged.
            If Me.txt08メーカーFrom.Text = Nothing Then
                'データが入力されていない時
                Me.txt08メーカーFrom.Text = gudt項目Data(C_メーカー).mlngInitFrom                'gudt項目Data（） 項目ファイル（形体定義含む）
                Me.txt08メーカーFrom.Focus()
                mblnERR_On = True

            Else
                ' Maker codes use up to nine characters.
                Dim fkey(0) As Object
                ' Nine characters still fit in an Integer: "123456789" converts to 123456789.
                fkey(0) = CInt(Mid(Me.txt08メーカーFrom.Text, 1, 9))
                ' The key is looked up in gdtbMaker; a miss blanks the label.
                Dim dtTMP As DataRow = gdtbMaker.Rows.Find(fkey)
                If dtTMP Is Nothing Then
                    Me.lbl08メーカーNmFrom.Text = ""

                    '全体処理なら 「ＺＺＺＺＺＺ」 表示
                    If Me.txt08メーカーFrom.Text = "0" Then Me.lbl08メーカーNmFrom.Text = ""

                Else
                    Me.lbl08メーカーNmFrom.Text = dtTMP("NM").ToString
                End If
            End If
        End If

' The maker range is compared only from the To handler.
LostFocus_Out:

        mblnChk_Cancel = False

    End Sub


    '============================================================
    '  08:ﾒｰｶｰ 至
    '------------------------------------------------------------

    Private Sub txt08メーカーTo_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt08メーカーTo.LostFocus

        mblnERR_On = False
        mconCONTROL = Me.ActiveControl

        'リターンキーでボタンがクリックされている時（フォーカスの移動無し）
        If mintHomeFlag = 1 Then        'ホームキーでCLICKのとき
            ' Home-key restore for the maker To box, followed by the range check.
            Me.txt08メーカーTo.Text = mstrCd
            Me.lbl08メーカーNmTo.Text = mstrNm
            mintHomeFlag = 0
            GoTo LostFocus_Out
        Else
            'キャンセルキーでCLICKの時の処理
            'NnsErrValue：エラー（True:エラー 未指定:エラーでない）
            If mblnChk_Cancel = True Or Me.txt08メーカーTo.NnsErrValue = True Then GoTo LostFocus_Out

            ' A blank maker To box takes mlngInitTo and raises the error flag.
            If Me.txt08メーカーTo.Text = Nothing Then
                'データが入力されていない時
                Me.txt08メーカーTo.Text = gudt項目Data(C_メーカー).mlngInitTo                'gudt項目Data（） 項目ファイル（形体定義含む）
                Me.txt08メーカーTo.Focus()
                mblnERR_On = True

            Else
                Dim fkey(0) As Object
                ' Same nine-character cut as the From box, so for example "000000012" gives 12.
                fkey(0) = CInt(Mid(Me.txt08メーカーTo.Text, 1, 9))
                Dim dtTMP As DataRow = gdtbMaker.Rows.Find(fkey)
                If dtTMP Is Nothing Then
                    Me.lbl08メーカーNmTo.Text = ""

                    '全体処理なら 「ＺＺＺＺＺＺ」 表示
                    If Me.txt08メーカーTo.Text = "999999999" Then Me.lbl08メーカーNmTo.Text = ""

                Else
                    Me.lbl08メーカーNmTo.Text = dtTMP("NM").ToString
                End If
            End If
        End If

' The range check runs here for makers. It compares the codes as numbers.
LostFocus_Out:
        '項目の大小チェック
        If Val(Me.txt08メーカーFrom.Text) > Val(Me.txt08メーカーTo.Text) Then
            ' Fetches the range message for an out-of-order maker range.
            With gobjCommDB
                If .FncGET_MSG(16, 16) = True Then CntFP.mcntFPstrMsg = .mstrMsg_1

            End With
            CntFP.cntsubFP_Disp(5)
            ' Focus returns to the maker To box.
            Me.txt08メーカーTo.Focus()
            Me.mblnERR_On = True

        Else
            ' Clears the message area when the maker range holds.
            CntFP.mcntFPstrMsg = ""
            CntFP.cntsubFP_Disp(5)
        End If

        ' Consumes the cancel flag.
        mblnChk_Cancel = False

    End Sub


    '============================================================
    '  09:クラス 自
    '------------------------------------------------------------

    Private Sub txt09クラスFrom_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt09クラスFrom.LostFocus

        mblnERR_On = False
        mconCONTROL = Me.ActiveControl

        'リターンキーでボタンがクリックされている時（フォーカスの移動無し）
        If mintHomeFlag = 1 Then        'ホームキーでCLICKのとき
            ' Home-key restore for the class From box.
            Me.txt09クラスFrom.Text = mstrCd
            Me.lbl09クラスNmFrom.Text = mstrNm
            mintHomeFlag = 0
            GoTo LostFocus_Out
        Else
            'キャンセルキーでCLICKの時の処理
            'NnsErrValue：エラー（True:エラー 未指定:エラーでない）
            If mblnChk_Cancel = True Or Me.txt09クラスFrom.NnsErrValue = True Then GoTo LostFocus_Out

            ' A blank class From box takes mlngInitFrom from the クラス entry of gudt項目Data.
            If Me.txt09クラスFrom.Text = Nothing Then
                'データが入力されていない時
                Me.txt09クラスFrom.Text = gudt項目Data(C_クラス).mlngInitFrom                'gudt項目Data（） 項目ファイル（形体定義含む）
                Me.txt09クラスFrom.Focus()
                mblnERR_On = True

            Else
                Dim fkey(0) As Object
                ' Class keys use four characters: "0077" gives 77.
                fkey(0) = CInt(Mid(Me.txt09クラスFrom.Text, 1, 4))
                ' The key is looked up in gdtbClass; Nothing means the code is unknown.
                Dim dtTMP As DataRow = gdtbClass.Rows.Find(fkey)
                If dtTMP Is Nothing Then
                    Me.lbl09クラスNmFrom.Text = ""

                    '全体処理なら 「ＺＺＺＺＺＺ」 表示
                    If Me.txt09クラスFrom.Text = "0" Then Me.lbl09クラスNmFrom.Text = ""

                Else
                    Me.lbl09クラスNmFrom.Text = dtTMP("NM").ToString
                End If
            End If
        End If

' The class range is checked from the To handler only.
LostFocus_Out:

        mblnChk_Cancel = False

    End Sub


    '============================================================
    '  09:クラス 至
    '------------------------------------------------------------

    Private Sub txt09クラスTo_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt09クラスTo.LostFocus

        mblnERR_On = False
        mconCONTROL = Me.ActiveControl

        'リターンキーでボタンがクリックされている時（フォーカスの移動無し）
        If mintHomeFlag = 1 Then        'ホームキーでCLICKのとき
            ' Home-key restore for the class To box; the range check still follows.
            Me.txt09クラスTo.Text = mstrCd
            Me.lbl09クラスNmTo.Text = mstrNm
            mintHomeFlag = 0
            GoTo LostFocus_Out
        Else
            'キャンセルキーでCLICKの時の処理
            'NnsErrValue：エラー（True:エラー 未指定:エラーでない）
            If mblnChk_Cancel = True Or Me.txt09クラスTo.NnsErrValue = True Then GoTo LostFocus_Out

            ' A blank box gets mlngInitTo and is flagged.
            If Me.txt09クラスTo.Text = Nothing Then
                'データが入力されていない時
                Me.txt09クラスTo.Text = gudt項目Data(C_クラス).mlngInitTo                'gudt項目Data（） 項目ファイル（形体定義含む）
                Me.txt09クラスTo.Focus()
                mblnERR_On = True

            Else
                Dim fkey(0) As Object
                ' The same four-character cut as the class From box.
                fkey(0) = CInt(Mid(Me.txt09クラスTo.Text, 1, 4))
                ' A miss in gdtbClass blanks the label below.
                Dim dtTMP As DataRow = gdtbClass.Rows.Find(fkey)
                If dtTMP Is Nothing Then
                    Me.lbl09クラスNmTo.Text = ""

                    '全体処理なら 「ＺＺＺＺＺＺ」 表示
                    If Me.txt09クラスTo.Text = "9999" Then Me.lbl09クラスNmTo.Text = ""

                Else
                    Me.lbl09クラスNmTo.Text = dtTMP("NM").ToString
                End If
            End If
        End If

' Both class boxes are compared with Val, so leading zeros do not affect the order.
LostFocus_Out:
        '項目の大小チェック
        If Val(Me.txt09クラスFrom.Text) > Val(Me.txt09クラスTo.Text) Then

            With gobjCommDB
                ' mstrMsg_1 is used only when FncGET_MSG returns True.
                If .FncGET_MSG(16, 16) = True Then CntFP.mcntFPstrMsg = .mstrMsg_1
            End With
            CntFP.cntsubFP_Disp(5)
            ' Focus returns to the class To box and the error flag is raised.
            Me.txt09クラスTo.Focus()
            Me.mblnERR_On = True

        Else
            ' Clears any earlier range message for the class pair.
            CntFP.mcntFPstrMsg = ""
            CntFP.cntsubFP_Disp(5)
        End If

        ' The cancel flag is consumed here, on the last step of the handler.
        mblnChk_Cancel = False

    End Sub

End Class
