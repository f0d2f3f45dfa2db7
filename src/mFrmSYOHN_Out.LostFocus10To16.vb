' Validates the From and To code boxes for items 10 to 16 (商品, 担当, 顧客, 客層, 酒級, レジ番号 and the 棚番号
' From box) whenever one loses focus. Each handler takes one of three paths. It copies a code and
' name already held in mstrCd and mstrNm when mintHomeFlag is 1. It refills an empty box from
' gudt項目Data and sends focus back. Otherwise it looks the code up and shows the name in the
' matching label. Most To handlers then check From against To numerically and show a message
' through gobjCommDB and CntFP. All handlers share mblnERR_On, mconCONTROL and mblnChk_Cancel, and
' each one clears the cancel flag as its last step.
Option Strict Off
Option Explicit On

Imports System.Data.OracleClient
Imports ActiveReports

Partial Public Class mFrmSYOHN_Out
    Inherits System.Windows.Forms.Form


    '10.商品
    '************************************************************************************************
    '*  処理概要/* 商品コード(FROM)処理
    '*  関数名  :txt10商品From_LostFocus()
    '*  引数    :なし
    '*  戻り値  :なし
    '*  処理説明:商品コード(FROM)処理
    '************************************************************************************************
    Private Sub txt10商品From_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt10商品From.LostFocus
        ' Cleared at the start so that mblnERR_On ends True only if this pass sends focus back.
        mblnERR_On = False                     'ｴﾗｰがあったもどる時のフラグ｡
        mconCONTROL = Me.ActiveControl         'ｴﾗｰが有る時にはもどるコントロールNo.を設定する｡
        ' When mintHomeFlag is 1, the code and name already prepared in mstrCd and mstrNm are
        ' copied in without any lookup. The flag is reset to 0 so that the next LostFocus
        ' validates normally.
        If mintHomeFlag = 1 Then
            txt10商品From.Text = mstrCd        'コードの値の設定
            lbl10商品NmFrom.Text = mstrNm      'ＣＤ値で取得した名称表示のため表示設定する。
            mintHomeFlag = 0
        Else
            '入力のかんんちぇこく
            If mblnChk_Cancel Or txt10商品From.NnsErrValue Then
            ElseIf txt10商品From.Text = Nothing Then
                ' An empty field gets the configured initial From value, and focus stays here.
                txt10商品From.Text = CStr(gudt項目Data(C_商品).mlngInitFrom)
                ' Text = Nothing is also true for an empty string, because VB's = treats a Nothing
                ' string as "". So a cleared box lands here, gets its default, keeps focus and
                ' marks the pass as failed.
                txt10商品From.Focus()
                mblnERR_On = True
            Else
                'ソ->ク No=100 '商品の設定がいありの場合
                If gudt項目Data(C_商品).mintFlag = 1 Then
                    ' The name is looked up only when the product item's mintFlag is 1. With any
                    ' other value the label keeps whatever text it had.
                    Dim blnRet As Boolean
                    Dim wkintTENPO As Integer
                    Dim wklngCd As Long


                    ' With mintToTxtFlag = 1, the lookup happens only when the store From and To
                    ' boxes hold the same text. If they differ, nothing is looked up and the label
                    ' is left unchanged. The Else branch looks up with the store From code
                    ' whatever the To box holds.
                    If gudt項目Data(C_商品).mintToTxtFlag = 1 Then
                        If txt03店舗From.Text = txt03店舗To.Text Then

                            ' Only the first 5 characters of the store code and the first 13 of
                            ' the product code count.
                            wkintTENPO = CInt(Mid(txt03店舗From.Text, 1, 5))
                            ' Mid keeps at most 13 characters. For example, "12345678901234"
                            ' becomes "1234567890123", which CLng turns into 1234567890123. That
                            ' value is beyond Integer range, hence Long. A store text of "001234"
                            ' becomes "00123", which gives 123.
                            wklngCd = CLng(Mid(txt10商品From.Text, 1, 13))

                            ' ReDim without Preserve replaces the array with one new element.
                            ' Element 0 then holds nothing from an earlier lookup before its key
                            ' fields are filled.
                            ReDim gobjSyohn.mudtSYOHN(0)

                            With gobjSyohn
                                .mudtSYOHN(0).mintKAISYA = gintIni会社
                                .mudtSYOHN(0).mintTENPO = wkintTENPO
                                .mudtSYOHN(0).mlngCD = wklngCd

                                ' fnc商品_get works on element 0: it reads company, store and code
                                ' from it, and on True the name is read back from the same
                                ' element.
                                blnRet = gobjSyohn.fnc商品_get()
                                If blnRet = True Then
                                    lbl10商品NmFrom.Text = .mudtSYOHN(0).mstrNM
                                Else
                                    ' A failed lookup leaves the label blank. The check for "0"
                                    ' below also sets it blank, so the result is the same either
                                    ' way.
                                    lbl10商品NmFrom.Text = ""
                                    'ｺｰﾄﾞ値=initに設定したものである場合には、initで設定した値を使用する｡
                                    If txt10商品From.Text = "0" Then
                                        lbl10商品NmFrom.Text = ""
                                    End If

                                End If
                            End With
                        End If
                        '2011/08/05 店間通信不要なら商品名取得時に店舗を見ない
                    Else
                        ' This is the same lookup as above but without the single-store condition.
                        ' The store part of the key always comes from the store From box.
                        wkintTENPO = CInt(Mid(txt03店舗From.Text, 1, 5))
                        wklngCd = CLng(Mid(txt10商品From.Text, 1, 13))

                        ReDim gobjSyohn.mudtSYOHN(0)

                        With gobjSyohn
                            .mudtSYOHN(0).mintKAISYA = gintIni会社
                            .mudtSYOHN(0).mintTENPO = wkintTENPO
                            .mudtSYOHN(0).mlngCD = wklngCd

                            blnRet = gobjSyohn.fnc商品_get()
                            If blnRet = True Then
                                lbl10商品NmFrom.Text = .mudtSYOHN(0).mstrNM
                            Else
                                lbl10商品NmFrom.Text = ""
                                'ｺｰﾄﾞ値=initに設定したものである場合には、initで設定した値を使用する｡
                                If txt10商品From.Text = "0" Then
                                    lbl10商品NmFrom.Text = ""
                                End If

                            End If
                        End With
                    End If
                End If
            End If
        End If

        ' Cleared last so that a cancel request suppresses validation for this one LostFocus only.
        mblnChk_Cancel = False
    End Sub


    '************************************************************************************************
    '*  処理概要/* 商品コード(ＴＯ)処理
    '*  関数名  :txt10商品To_LostFocus()
    '*  引数    :なし
    '*  戻り値  :なし
    '*  処理説明:商品コード(ＴＯ)処理
    '************************************************************************************************
    Private Sub txt10商品To_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt10商品To.LostFocus
        ' Follows the From handler's paths but defaults from mlngInitTo. It then checks the range
        ' against the product From box.
        mblnERR_On = False                     'ｴﾗｰがあったもどる時のフラグ｡
        mconCONTROL = Me.ActiveControl         'ｴﾗｰが有る時にはもどるコントロールNo.を設定する｡

        If mintHomeFlag = 1 Then
            txt10商品To.Text = mstrCd    'コードの値の設定
            lbl10商品NmTo.Text = mstrNm  'ＣＤ値で取得した名称表示のため表示設定する。
            mintHomeFlag = 0
        Else
            '入力のかんんちぇこく
            If mblnChk_Cancel Or txt10商品To.NnsErrValue Then
            ElseIf txt10商品To.Text = Nothing Then
                ' The range check at the end still runs after this fill, comparing against the
                ' default just placed in the box.
                txt10商品To.Text = CStr(gudt項目Data(C_商品).mlngInitTo)
                txt10商品To.Focus()
                mblnERR_On = True
            Else
                'ソ->ク No=100 '商品の設定がいありの場合
                If gudt項目Data(C_商品).mintFlag = 1 Then
                    Dim blnRet As Boolean
                    Dim wkintTENPO As Integer
                    Dim wklngCd As Long


                    If gudt項目Data(C_商品).mintToTxtFlag = 1 Then
                        If txt03店舗From.Text = txt03店舗To.Text Then

                            ' The store is read from the To box here; in this branch it has the
                            ' same text as the From box. The Else branch also reads the store To
                            ' box.
                            wkintTENPO = CInt(Mid(txt03店舗To.Text, 1, 5))
                            wklngCd = CLng(Mid(txt10商品To.Text, 1, 13))

                            ReDim gobjSyohn.mudtSYOHN(0)

                            With gobjSyohn
                                .mudtSYOHN(0).mintKAISYA = gintIni会社
                                .mudtSYOHN(0).mintTENPO = wkintTENPO
                                .mudtSYOHN(0).mlngCD = wklngCd

                                blnRet = gobjSyohn.fnc商品_get()
                                If blnRet = True Then
                                    lbl10商品NmTo.Text = .mudtSYOHN(0).mstrNM
                                Else
                                    lbl10商品NmTo.Text = ""
                                    'ｺｰﾄﾞ値=initに設定したものである場合には、initで設定した値を使用する｡
                                    If txt10商品To.Text = "9999999999999" Then
                                        lbl10商品NmTo.Text = ""
                                    End If

                                End If
                            End With
                        End If
                        '2011/08/05 店間通信不要なら商品名取得時に店舗を見ない
                    Else
                        wkintTENPO = CInt(Mid(txt03店舗To.Text, 1, 5))
                        wklngCd = CLng(Mid(txt10商品To.Text, 1, 13))

                        ReDim gobjSyohn.mudtSYOHN(0)

                        With gobjSyohn
                            .mudtSYOHN(0).mintKAISYA = gintIni会社
                            .mudtSYOHN(0).mintTENPO = wkintTENPO
                            .mudtSYOHN(0).mlngCD = wklngCd

                            blnRet = gobjSyohn.fnc商品_get()
                            If blnRet = True Then
                                lbl10商品NmTo.Text = .mudtSYOHN(0).mstrNM
                            Else
                                lbl10商品NmTo.Text = ""
                                'ｺｰﾄﾞ値=initに設定したものである場合には、initで設定した値を使用する｡
                                If txt10商品To.Text = "9999999999999" Then
                                    lbl10商品NmTo.Text = ""
                                End If

                            End If
                        End With
                    End If
                End If
            End If
        End If

        '2007/08/25 商品項目の＞の判定方法変更
        If Val(txt10商品From.Text) > Val(txt10商品To.Text) Then
            ' The range check runs even when a cancel request or NnsErrValue skipped the steps
            ' above. The codes are compared as numbers.
            With gobjCommDB
                ' When FncGET_MSG(16, 16) returns True, its text becomes the message. When it
                ' returns False, mcntFPstrMsg keeps its previous text, and cntsubFP_Disp(5) still
                ' displays it.
                If .FncGET_MSG(16, 16) Then
                    CntFP.mcntFPstrMsg = .mstrMsg_1
                End If
                Call CntFP.cntsubFP_Disp(5)
                ' Val compares numbers, not strings. For example, From "20" and To "3" give 20 >
                ' 3, an error, even though as strings "20" sorts before "3". Val of an empty box
                ' is 0. Focus goes back to the To box and mblnERR_On is set.
                txt10商品To.Focus()
                mblnERR_On = True
            End With
        Else
            ' When the range is valid, the message is cleared and redisplayed, so an earlier range
            ' error disappears once it is corrected.
            CntFP.mcntFPstrMsg = ""
            Call CntFP.cntsubFP_Disp(5)
        End If

        ' Reset after the range check so that the next handler starts without a pending cancel.
        mblnChk_Cancel = False
    End Sub


    '11.担当
    '************************************************************************************************
    '*  処理概要/* 担当c(FROM)処理
    '*  関数名  :txt11担当From_LostFocus()
    '*  引数    :なし
    '*  戻り値  :なし
    '*  処理説明:担当c(FROM)処理
    '************************************************************************************************
    Private Sub txt11担当From_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt11担当From.LostFocus
        ' Key array for DataRowCollection.Find. Its single element must match a one-column primary
        ' key on gdtbTanto.
        Dim kwAry(0) As Object

        mblnERR_On = False                     'ｴﾗｰがあったもどる時のフラグ｡
        mconCONTROL = Me.ActiveControl         'ｴﾗｰが有る時にはもどるコントロールNo.を設定する｡
        If mintHomeFlag = 1 Then
            txt11担当From.Text = mstrCd        'コードの値の設定
            lbl11担当NmFrom.Text = mstrNm      'ＣＤ値で取得した名称表示のため表示設定する。
            mintHomeFlag = 0
        Else
            '入力のかんんちぇこく
            If mblnChk_Cancel Or txt11担当From.NnsErrValue Then
            ElseIf txt11担当From.Text = Nothing Then
                txt11担当From.Text = CStr(gudt項目Data(C_担当).mlngInitFrom)
                txt11担当From.Focus()
                mblnERR_On = True
            Else
                ' Only the first 5 characters count. For example, "0012345" becomes "00123", which
                ' CInt turns into 123, so the key is the number, not the text.
                kwAry(0) = CInt(Mid(txt11担当From.Text, 1, 5))

                ' Find searches the rows already loaded in gdtbTanto and returns Nothing when no
                ' row has this key.
                Dim drTanto As DataRow = gdtbTanto.Rows.Find(kwAry)
                If drTanto Is Nothing Then
                    lbl11担当NmFrom.Text = ""
                    'ｺｰﾄﾞ値=initに設定したものである場合には、initで設定した値を使用する｡
                    If txt11担当From.Text = "0" Then
                        lbl11担当NmFrom.Text = ""
                    End If

                Else
                    ' The name comes from the row's NM column.
                    lbl11担当NmFrom.Text = drTanto.Item("NM").ToString
                End If
            End If
        End If
        ' Cleared last so that a cancel request covers only this LostFocus.
        mblnChk_Cancel = False
    End Sub


    '************************************************************************************************
    '*  処理概要/* 担当c(ＴＯ)処理
    '*  関数名  :txt11担当To_LostFocus()
    '*  引数    :なし
    '*  戻り値  :なし
    '*  処理説明:担当c(ＴＯ)処理
    '************************************************************************************************
    Private Sub txt11担当To_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt11担当To.LostFocus
        ' Single-element key for gdtbTanto.Rows.Find, as in the From handler.
        Dim kwAry(0) As Object

        mblnERR_On = False                     'ｴﾗｰがあったもどる時のフラグ｡
        mconCONTROL = Me.ActiveControl         'ｴﾗｰが有る時にはもどるコントロールNo.を設定する｡
        If mintHomeFlag = 1 Then
            txt11担当To.Text = mstrCd        'コードの値の設定
            lbl11担当NmTo.Text = mstrNm      'ＣＤ値で取得した名称表示のため表示設定する。
            mintHomeFlag = 0
        Else
            '入力のかんんちぇこく
            If mblnChk_Cancel Or txt11担当To.NnsErrValue Then
            ElseIf txt11担当To.Text = Nothing Then
                ' The range check below still runs with this default in place.
                txt11担当To.Text = CStr(gudt項目Data(C_担当).mlngInitTo)
                txt11担当To.Focus()
                mblnERR_On = True
            Else
                '2011/08/05 店間通信不要なら担当取得時に店舗を見ない
                kwAry(0) = CInt(Mid(txt11担当To.Text, 1, 5))


                ' Only the staff code is in the key; no store is involved.
                Dim drTanto As DataRow = gdtbTanto.Rows.Find(kwAry)
                If drTanto Is Nothing Then
                    lbl11担当NmTo.Text = ""
                    'ｺｰﾄﾞ値=initに設定したものである場合には、initで設定した値を使用する｡
                    If txt11担当To.Text = "99999" Then
                        lbl11担当NmTo.Text = ""
                    End If

                Else
                    ' The name comes from the NM column of the found row.
                    lbl11担当NmTo.Text = drTanto.Item("NM").ToString
                End If
            End If
        End If

        'ＴＯ項目チェック
        If Val(txt11担当From.Text) > Val(txt11担当To.Text) Then
            ' Compared as numbers, as for products.
            With gobjCommDB
                ' As for products, a False result leaves the previous message text in place, which
                ' is then displayed.
                If .FncGET_MSG(16, 16) Then
                    CntFP.mcntFPstrMsg = .mstrMsg_1
                End If
                Call CntFP.cntsubFP_Disp(5)
                ' Focus returns to the To box and mblnERR_On marks the failure.
                txt11担当To.Focus()
                mblnERR_On = True
            End With
        Else
            ' A valid range clears any earlier range message.
            CntFP.mcntFPstrMsg = ""
            Call CntFP.cntsubFP_Disp(5)
        End If

        ' Reset after the range check.
        mblnChk_Cancel = False
    End Sub


    '12.顧客
    '************************************************************************************************
    '*  処理概要/* 顧客コード(FROM)処理
    '*  関数名  :txt12顧客From_LostFocus()
    '*  引数    :なし
    '*  戻り値  :なし
    '*  処理説明:顧客コード(FROM)処理
    '************************************************************************************************
    Private Sub txt12顧客From_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt12顧客From.LostFocus
        mblnERR_On = False                     'ｴﾗｰがあったもどる時のフラグ｡
        mconCONTROL = Me.ActiveControl         'ｴﾗｰが有る時にはもどるコントロールNo.を設定する｡
        If mintHomeFlag = 1 Then
            txt12顧客From.Text = mstrCd        'コードの値の設定
            lbl12顧客NmFrom.Text = mstrNm      'ＣＤ値で取得した名称表示のため表示設定する。
            mintHomeFlag = 0
        Else
            '入力のかんんちぇこく
            If mblnChk_Cancel Or txt12顧客From.NnsErrValue Then
            ElseIf txt12顧客From.Text = Nothing Then
                txt12顧客From.Text = CStr(gudt項目Data(C_顧客).mlngInitFrom)
                txt12顧客From.Focus()
                mblnERR_On = True
            Else
                'ソ->ク No=100 '顧客の設定がいありの場合
                Dim blnRet As Boolean
                Dim wklngCCD As Long

                ' The customer key is company plus code only, without a store, unlike the product
                ' lookup. Mid keeps 13 characters before CLng.
                wklngCCD = CLng(Mid(txt12顧客From.Text, 1, 13))

                ' Replaces gobjKmf.mudtKMF with a single new element, so no earlier result stays
                ' in element 0.
                ReDim gobjKmf.mudtKMF(0)

                With gobjKmf
                    .mudtKMF(0).mintKAISYA = gintIni会社   '会社コード
                    .mudtKMF(0).mlngCCD = wklngCCD

                    ' fnc顧客_get reads the company and code from element 0; on True, mstrNM of the
                    ' same element holds the name.
                    blnRet = gobjKmf.fnc顧客_get()
                    If blnRet = True Then
                        lbl12顧客NmFrom.Text = .mudtKMF(0).mstrNM
                    Else
                        ' A failed lookup leaves the label blank, including for code "0".
                        lbl12顧客NmFrom.Text = ""
                        'ｺｰﾄﾞ値=initに設定したものである場合には、initで設定した値を使用する｡
                        If txt12顧客From.Text = "0" Then
                            lbl12顧客NmFrom.Text = ""
                        End If

                    End If
                End With
            End If
        End If

        ' Cleared last so that a cancel request covers only this LostFocus.
        mblnChk_Cancel = False
    End Sub


    '************************************************************************************************
    '*  処理概要/* 顧客コード(ＴＯ)処理
    '*  関数名  :txt12顧客To_LostFocus()
    '*  引数    :なし
    '*  戻り値  :なし
    '*  処理説明:顧客コード(ＴＯ)処理
    '************************************************************************************************
    Private Sub txt12顧客To_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt12顧客To.LostFocus
        mblnERR_On = False                     'ｴﾗｰがあったもどる時のフラグ｡
        mconCONTROL = Me.ActiveControl         'ｴﾗｰが有る時にはもどるコントロールNo.を設定する｡

        If mintHomeFlag = 1 Then
            txt12顧客To.Text = mstrCd    'コードの値の設定
            lbl12顧客NmTo.Text = mstrNm  'ＣＤ値で取得した名称表示のため表示設定する。
            mintHomeFlag = 0
        Else
            '入力のかんんちぇこく
            If mblnChk_Cancel Or txt12顧客To.NnsErrValue Then
            ElseIf txt12顧客To.Text = Nothing Then
                ' The range check below runs with this default value.
                txt12顧客To.Text = CStr(gudt項目Data(C_顧客).mlngInitTo)
                txt12顧客To.Focus()
                mblnERR_On = True
            Else
                'ソ->ク No=100 '顧客の設定がいありの場合
                Dim blnRet As Boolean
                Dim wklngCCD As Long

                ' For example, "00000000001234" is cut to "0000000000123", which CLng turns into
                ' 123.
                wklngCCD = CLng(Mid(txt12顧客To.Text, 1, 13))

                ReDim gobjKmf.mudtKMF(0)

                With gobjKmf
                    .mudtKMF(0).mintKAISYA = gintIni会社   '会社コード
                    .mudtKMF(0).mlngCCD = wklngCCD

                    ' Same one-element lookup as the From handler, with the To code.
                    blnRet = gobjKmf.fnc顧客_get()
                    If blnRet = True Then
                        lbl12顧客NmTo.Text = .mudtKMF(0).mstrNM
                    Else
                        lbl12顧客NmTo.Text = ""
                        'ｺｰﾄﾞ値=initに設定したものである場合には、initで設定した値を使用する｡
                        If txt12顧客To.Text = "9999999999999" Then
                            lbl12顧客NmTo.Text = ""
                        End If

                    End If
                End With
            End If
        End If

        ' The check runs even when cancel or NnsErrValue skipped the lookup. For example, From
        ' "0000000000100" and To "99" give 100 > 99, an error.
        If Val(txt12顧客From.Text) > Val(txt12顧客To.Text) Then
            With gobjCommDB
                ' When FncGET_MSG returns False, the old message text is shown again.
                If .FncGET_MSG(16, 16) Then
                    CntFP.mcntFPstrMsg = .mstrMsg_1
                End If
                Call CntFP.cntsubFP_Disp(5)
                ' Focus returns to the To box and the pass is marked as failed.
                txt12顧客To.Focus()
                mblnERR_On = True
            End With
        Else
            ' A valid range clears the message.
            CntFP.mcntFPstrMsg = ""
            Call CntFP.cntsubFP_Disp(5)
        End If

        ' Reset after the range check.
        mblnChk_Cancel = False
    End Sub


    '13.客層
    '************************************************************************************************
    '*  処理概要/* 客層(FROM)処理
    '*  関数名  :txt13客層From_LostFocus()
    '*  引数    :なし
    '*  戻り値  :なし
    '*  処理説明:客層(FROM)処理
    '************************************************************************************************
    Private Sub txt13客層From_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt13客層From.LostFocus
        ' There is no name lookup and no mintHomeFlag path here; the box only receives its
        ' configured default when it is left empty.
        mblnERR_On = False                     'ｴﾗｰがあったもどる時のフラグ｡
        mconCONTROL = Me.ActiveControl         'ｴﾗｰが有る時にはもどるコントロールNo.を設定する｡

        '入力のかんんちぇこく
        If mblnChk_Cancel Or txt13客層From.NnsErrValue Then
        ElseIf txt13客層From.Text = Nothing Then
            ' Focus stays here so that the filled default is seen.
            txt13客層From.Text = CStr(gudt項目Data(C_客層).mlngInitFrom)
            txt13客層From.Focus()
            mblnERR_On = True
        End If

        ' Cleared so that the cancel request covers only this LostFocus.
        mblnChk_Cancel = False
    End Sub


    '************************************************************************************************
    '*  処理概要/* 客層(ＴＯ)処理
    '*  関数名  :txt13客層To_LostFocus()
    '*  引数    :なし
    '*  戻り値  :なし
    '*  処理説明:客層(ＴＯ)処理
    '************************************************************************************************
    Private Sub txt13客層To_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt13客層To.LostFocus
        ' Only default-fill and range check; no name label is involved.
        mblnERR_On = False                     'ｴﾗｰがあったもどる時のフラグ｡
        mconCONTROL = Me.ActiveControl         'ｴﾗｰが有る時にはもどるコントロールNo.を設定する｡

        ' Here a cancel or NnsErrValue skips the range check as well as the fill. In the 商品, 担当,
        ' 顧客 and レジ番号 To handlers, the range check runs regardless.
        If mblnChk_Cancel Or txt13客層To.NnsErrValue Then
        Else
            '入力のかんんちぇこく
            If txt13客層To.Text = Nothing Then
                ' The To default comes from mlngInitTo, and focus stays in this box.
                txt13客層To.Text = CStr(gudt項目Data(C_客層).mlngInitTo)
                txt13客層To.Focus()
                mblnERR_On = True
            End If


            ' Compared with Val after any fill. Two empty boxes cannot reach this point, because
            ' an empty To box has already been filled.
            If Val(txt13客層From.Text) > Val(txt13客層To.Text) Then
                With gobjCommDB
                    If .FncGET_MSG(16, 16) Then
                        CntFP.mcntFPstrMsg = .mstrMsg_1
                    End If
                    Call CntFP.cntsubFP_Disp(5)
                    ' Focus goes back to the To box, which is the one checked against From.
                    txt13客層To.Focus()
                    mblnERR_On = True
                End With
            Else
                ' A valid range clears any earlier message.
                CntFP.mcntFPstrMsg = ""
                Call CntFP.cntsubFP_Disp(5)
            End If
        End If

        ' Reset after all checks.
        mblnChk_Cancel = False

    End Sub


    '14.酒級
    '************************************************************************************************
    '*  処理概要/* 酒級(FROM)処理
    '*  関数名  :txt14酒級From_LostFocus()
    '*  引数    :なし
    '*  戻り値  :なし
    '*  処理説明:酒級(FROM)処理
    '************************************************************************************************
    Private Sub txt14酒級From_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt14酒級From.LostFocus
        ' Like 客層, only the default-fill applies, with no lookup.
        mblnERR_On = False                     'ｴﾗｰがあったもどる時のフラグ｡
        mconCONTROL = Me.ActiveControl         'ｴﾗｰが有る時にはもどるコントロールNo.を設定する｡

        '入力のかんんちぇこく
        If mblnChk_Cancel Or txt14酒級From.NnsErrValue Then
        ElseIf txt14酒級From.Text = Nothing Then
            ' The From default comes from gudt項目Data(C_酒級).mlngInitFrom.
            txt14酒級From.Text = CStr(gudt項目Data(C_酒級).mlngInitFrom)
            txt14酒級From.Focus()
            mblnERR_On = True
        End If

        ' Cleared so that the cancel request covers only this LostFocus.
        mblnChk_Cancel = False
    End Sub


    '************************************************************************************************
    '*  処理概要/* 酒級(ＴＯ)処理
    '*  関数名  :txt14酒級To_LostFocus()
    '*  引数    :なし
    '*  戻り値  :なし
    '*  処理説明:酒級(ＴＯ)処理
    '************************************************************************************************
    Private Sub txt14酒級To_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt14酒級To.LostFocus
        ' Same structure as the 客層 To handler.
        mblnERR_On = False                     'ｴﾗｰがあったもどる時のフラグ｡
        mconCONTROL = Me.ActiveControl         'ｴﾗｰが有る時にはもどるコントロールNo.を設定する｡

        ' A cancel or NnsErrValue skips both the fill and the range check.
        If mblnChk_Cancel Or txt14酒級To.NnsErrValue Then
        Else
            '入力のかんんちぇこく
            If txt14酒級To.Text = Nothing Then
                ' The range check below sees this default.
                txt14酒級To.Text = CStr(gudt項目Data(C_酒級).mlngInitTo)
                txt14酒級To.Focus()
                mblnERR_On = True
            End If

            ' Compared as numbers, as for the other code range checks.
            If Val(txt14酒級From.Text) > Val(txt14酒級To.Text) Then
                ' As in the other handlers, a False result from FncGET_MSG leaves the earlier
                ' message text, which is then displayed.
                With gobjCommDB
                    If .FncGET_MSG(16, 16) Then
                        CntFP.mcntFPstrMsg = .mstrMsg_1
                    End If
                    Call CntFP.cntsubFP_Disp(5)
                    ' Focus goes back to the To box.
                    txt14酒級To.Focus()
                    mblnERR_On = True
                End With
            Else
                ' A valid range clears the message.
                CntFP.mcntFPstrMsg = ""
                Call CntFP.cntsubFP_Disp(5)
            End If
        End If

        ' Reset after the range check.
        mblnChk_Cancel = False

    End Sub


    '15.レジ番号
    '************************************************************************************************
    '*  処理概要/* レジ番号(FROM)処理
    '*  関数名  :txt15レジ番号From_LostFocus()
    '*  引数    :なし
    '*  戻り値  :なし
    '*  処理説明:レジ番号(FROM)処理
    '************************************************************************************************
    Private Sub txt15レジ番号From_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt15レジ番号From.LostFocus
        ' Two-element key for gdtbRegmf.Rows.Find: store in element 0, register number in element
        ' 1. The order must match the table's two-column primary key.
        Dim wkintREGINO As Integer
        Dim wkintTENPO As Integer
        Dim kwAry(1) As Object
        ' Reset so that only a failure found in this pass leaves the flag True.
        mblnERR_On = False                     'ｴﾗｰがあったもどる時のフラグ｡
        mconCONTROL = Me.ActiveControl         'ｴﾗｰが有る時にはもどるコントロールNo.を設定する｡
        ' When mintHomeFlag is 1, the prepared code and name are copied in without a lookup, and
        ' the flag is reset.
        If mintHomeFlag = 1 Then
            txt15レジ番号From.Text = mstrCd        'コードの値の設定
            lbl15レジ番号NmFrom.Text = mstrNm      'ＣＤ値で取得した名称表示のため表示設定する。
            mintHomeFlag = 0
        Else
            '入力のかんんちぇこく
            If mblnChk_Cancel Or txt15レジ番号From.NnsErrValue Then
            ElseIf txt15レジ番号From.Text = Nothing Then
                ' The From default comes from the register item's mlngInitFrom; focus stays here.
                txt15レジ番号From.Text = CStr(gudt項目Data(C_レジ番号).mlngInitFrom)
                txt15レジ番号From.Focus()
                mblnERR_On = True
            Else
                'パチック 兼用レジチェック
                If gudt項目Data(C_店舗).mintFlag = 1 Then
                    ' The lookup is gated by the store item's flags (C_店舗), not the register
                    ' item's, because the key includes a store.
                    Dim drRegmf As DataRow
                    ' With mintToTxtFlag = 1 and differing store From and To boxes, the label is
                    ' cleared: without a single store, the register number alone does not make a
                    ' key.
                    If gudt項目Data(C_店舗).mintToTxtFlag = 1 Then
                        If txt03店舗From.Text = txt03店舗To.Text Then
                            wkintTENPO = CInt(Mid(txt03店舗From.Text, 1, 5))
                            ' Store codes use 5 characters and register numbers 4. For example, a
                            ' register text of "12345" becomes "1234", which gives 1234.
                            wkintREGINO = CInt(Mid(txt15レジ番号From.Text, 1, 4))

                            kwAry(0) = wkintTENPO
                            kwAry(1) = wkintREGINO

                            ' Find returns Nothing when no row matches the store and register
                            ' pair.
                            drRegmf = gdtbRegmf.Rows.Find(kwAry)
                            If drRegmf Is Nothing Then
                                lbl15レジ番号NmFrom.Text = ""
                                'ｺｰﾄﾞ値=initに設定したものである場合には、initで設定した値を使用する｡
                                If txt15レジ番号From.Text = "0" Then
                                    lbl15レジ番号NmFrom.Text = ""
                                End If
                            Else
                                ' The name comes from the NM column.
                                lbl15レジ番号NmFrom.Text = drRegmf.Item("NM").ToString
                            End If
                        Else
                            ' Cleared because the store range covers more than one store.
                            lbl15レジ番号NmFrom.Text = ""
                        End If
                    Else
                        ' The store From code is used even when the store To box differs.
                        wkintTENPO = CInt(Mid(txt03店舗From.Text, 1, 5))
                        wkintREGINO = CInt(Mid(txt15レジ番号From.Text, 1, 4))

                        kwAry(0) = wkintTENPO
                        kwAry(1) = wkintREGINO

                        drRegmf = gdtbRegmf.Rows.Find(kwAry)
                        If drRegmf Is Nothing Then
                            lbl15レジ番号NmFrom.Text = ""
                            'ｺｰﾄﾞ値=initに設定したものである場合には、initで設定した値を使用する｡
                            If txt15レジ番号From.Text = "0" Then
                                lbl15レジ番号NmFrom.Text = ""
                            End If
                        Else
                            lbl15レジ番号NmFrom.Text = drRegmf.Item("NM").ToString
                        End If

                    End If
                End If
            End If
        End If

        ' Cleared last so that a cancel request covers only this LostFocus.
        mblnChk_Cancel = False
    End Sub

    '************************************************************************************************
    '*  処理概要/* レジ番号(ＴＯ)処理
    '*  関数名  :txt15レジ番号To_LostFocus()
    '*  引数    :なし
    '*  戻り値  :なし
    '*  処理説明:レジ番号(ＴＯ)処理
    '************************************************************************************************
    Private Sub txt15レジ番号To_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt15レジ番号To.LostFocus
        ' Mirrors the From handler and adds the range check at the end.
        Dim wkintREGINO As Integer
        Dim wkintTENPO As Integer
        Dim kwAry(1) As Object

        mblnERR_On = False                     'ｴﾗｰがあったもどる時のフラグ｡
        mconCONTROL = Me.ActiveControl         'ｴﾗｰが有る時にはもどるコントロールNo.を設定する｡

        If mintHomeFlag = 1 Then
            txt15レジ番号To.Text = mstrCd    'コードの値の設定
            lbl15レジ番号NmTo.Text = mstrNm  'ＣＤ値で取得した名称表示のため表示設定する。
            mintHomeFlag = 0
        Else
            '入力のかんんちぇこく
            If mblnChk_Cancel Or txt15レジ番号To.NnsErrValue Then
            ElseIf txt15レジ番号To.Text = Nothing Then
                ' The To default comes from mlngInitTo, and the range check below sees it.
                txt15レジ番号To.Text = CStr(gudt項目Data(C_レジ番号).mlngInitTo)
                txt15レジ番号To.Focus()
                mblnERR_On = True
            Else
                'パチック 兼用レジチェック
                If gudt項目Data(C_店舗).mintFlag = 1 Then
                    Dim drRegmf As DataRow
                    If gudt項目Data(C_店舗).mintToTxtFlag = 1 Then
                        If txt03店舗From.Text = txt03店舗To.Text Then
                            ' The store part of the key comes from the store From box, here and in
                            ' the Else branch.
                            wkintTENPO = CInt(Mid(txt03店舗From.Text, 1, 5))
                            wkintREGINO = CInt(Mid(txt15レジ番号To.Text, 1, 4))

                            kwAry(0) = wkintTENPO
                            kwAry(1) = wkintREGINO

                            drRegmf = gdtbRegmf.Rows.Find(kwAry)
                            If drRegmf Is Nothing Then
                                lbl15レジ番号NmTo.Text = ""
                                'ｺｰﾄﾞ値=initに設定したものである場合には、initで設定した値を使用する｡
                                If txt15レジ番号To.Text = "9999" Then
                                    lbl15レジ番号NmTo.Text = ""
                                End If
                            Else
                                lbl15レジ番号NmTo.Text = drRegmf.Item("NM").ToString
                            End If
                        Else
                            ' Several stores are selected, so no single row can be named.
                            lbl15レジ番号NmTo.Text = ""
                        End If
                    Else
                        ' The lookup uses the store From code whatever the store To box holds.
                        wkintTENPO = CInt(Mid(txt03店舗From.Text, 1, 5))
                        wkintREGINO = CInt(Mid(txt15レジ番号To.Text, 1, 4))

                        kwAry(0) = wkintTENPO
                        kwAry(1) = wkintREGINO

                        drRegmf = gdtbRegmf.Rows.Find(kwAry)
                        ' No row for this store and register pair leaves the label blank.
                        If drRegmf Is Nothing Then
                            lbl15レジ番号NmTo.Text = ""
                            'ｺｰﾄﾞ値=initに設定したものである場合には、initで設定した値を使用する｡
                            If txt15レジ番号To.Text = "9999" Then
                                lbl15レジ番号NmTo.Text = ""
                            End If
                        Else
                            ' The name comes from the NM column of the matched row.
                            lbl15レジ番号NmTo.Text = drRegmf.Item("NM").ToString
                        End If
                    End If

                End If
            End If
        End If

        ' Runs even when the name step was skipped. The codes are compared as numbers.
        If Val(txt15レジ番号From.Text) > Val(txt15レジ番号To.Text) Then
            ' For example, From "12" and To "9" give 12 > 9, an error, although "12" < "9" as
            ' text.
            With gobjCommDB
                If .FncGET_MSG(16, 16) Then
                    CntFP.mcntFPstrMsg = .mstrMsg_1
                End If
                Call CntFP.cntsubFP_Disp(5)
                ' Focus goes back to the To box and mblnERR_On is set.
                txt15レジ番号To.Focus()
                mblnERR_On = True
            End With
        Else
            ' A valid range clears the message.
            CntFP.mcntFPstrMsg = ""
            Call CntFP.cntsubFP_Disp(5)
        End If

        ' Reset after the range check.
        mblnChk_Cancel = False
    End Sub


    '16.棚番号
    '************************************************************************************************
    '*  処理概要/* 棚番号(FROM)処理
    '*  関数名  :txt16棚番号From_LostFocus()
    '*  引数    :なし
    '*  戻り値  :なし
    '*  処理説明:棚番号(FROM)処理
    '************************************************************************************************
    Private Sub txt16棚番号From_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt16棚番号From.LostFocus
        ' Only the default-fill applies; there is no lookup and no range check in this handler.
        mblnERR_On = False                     'ｴﾗｰがあったもどる時のフラグ｡
        mconCONTROL = Me.ActiveControl         'ｴﾗｰが有る時にはもどるコントロールNo.を設定する｡

        '入力のかんんちぇこく
        If mblnChk_Cancel Or txt16棚番号From.NnsErrValue Then
        ElseIf txt16棚番号From.Text = Nothing Then
            ' The From default comes from gudt項目Data(C_棚番号).mlngInitFrom, and focus stays in the
            ' box.
            txt16棚番号From.Text = CStr(gudt項目Data(C_棚番号).mlngInitFrom)
            txt16棚番号From.Focus()
            mblnERR_On = True
        End If

        ' Cleared so that a cancel request covers only this LostFocus.
        mblnChk_Cancel = False
    End Sub

End Class
