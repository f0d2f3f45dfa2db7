Partial Public Class mFrmSYOHN_Out
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' 画面上の各種項目にマスタから取得した名称をセットする
    ''' </summary>
    Private Sub sub画面項目セット処理()
        'ヘッダー部文言セット
        gHeaderTitle = RTrim(gudt項目Data(C_タイトル).mstrMemo1)

        'Y座標設定用変数初期化
        intStartLine = 780 '画面最下部
        ' intStartLine starts at 780 and intEndLine at 0, so the first counted control replaces
        ' both. Each later control can only lower the top mark or raise the bottom mark.
        intEndLine = 0
        ' intCnt1 visits each index from 1 to C_ダミー3 once, in rising order, and Select Case sends
        ' it into at most one row block. An index that matches none of the Case constants falls
        ' through and changes nothing. The block for C_ダミー3 reads gudt項目Data(C_ダミー3), so the array
        ' must reach at least that index. Rows visited later can overwrite mTxtBox, so loop order
        ' matters for that field. The two line marks come out the same in any order, because they
        ' keep only a minimum and a maximum.
        Dim intCnt1 As Integer
        ' Index 0 of gudt項目Data is read only for the header title above. The rows here start at 1,
        ' and each index is matched to its own fixed set of controls by the Case number.
        For intCnt1 = 1 To C_ダミー3
            'どの項目を使用するか否か
            Select Case intCnt1
                ' Every row block below has the same gate: a mintFlag of 0 or any value other than
                ' 1 skips the whole block. That row's controls then keep the Visible, Enabled,
                ' position and text they had before this call, and the row adds nothing to the
                ' header height. The date row trims its item name at both ends before showing it,
                ' unlike the later rows. It also writes no initial text into its boxes, so they
                ' keep their earlier contents.
                Case C_日付
                    '項目
                    If gudt項目Data(intCnt1).mintFlag = 1 Then

                        '位置をセット
                        lbl01日付.Left = gudt項目Data(intCnt1).mintPosX
                        ' Every offset is added to the same mintPosX, so the row moves as a unit.
                        ' Example: mintPosX 20 puts the item label at 20, the From box at 20 +
                        ' C_Left_FrTx and the To box at 20 + C_Left_ToTx. Every row uses these
                        ' same C_Left_* constants for the same roles, so changing one constant
                        ' moves that column in every row at once.
                        txt01日付From.Left = gudt項目Data(intCnt1).mintPosX + C_Left_FrTx
                        ' The From name label has its own offset, C_Left_FrNm, separate from the
                        ' From box. Whether the label clears the box or overlaps it depends only
                        ' on the constant values and the box's width, and nothing here checks for
                        ' that.
                        lbl01日付NmFrom.Left = gudt項目Data(intCnt1).mintPosX + C_Left_FrNm
                        lbl01日付から.Left = gudt項目Data(intCnt1).mintPosX + C_Left_Kara
                        txt01日付To.Left = gudt項目Data(intCnt1).mintPosX + C_Left_ToTx
                        lbl01日付NmTo.Left = gudt項目Data(intCnt1).mintPosX + C_Left_ToNm
                        lbl01日付Note.Left = gudt項目Data(intCnt1).mintPosX + C_Left_FrTx

                        ' Every control of the row takes the same Top, so the row is laid out on a
                        ' single line apart from the note label.
                        lbl01日付.Top = gudt項目Data(intCnt1).mintPosY
                        txt01日付From.Top = gudt項目Data(intCnt1).mintPosY
                        lbl01日付NmFrom.Top = gudt項目Data(intCnt1).mintPosY
                        lbl01日付から.Top = gudt項目Data(intCnt1).mintPosY
                        txt01日付To.Top = gudt項目Data(intCnt1).mintPosY
                        lbl01日付NmTo.Top = gudt項目Data(intCnt1).mintPosY
                        ' The note label shares the From box's Left and sits 22 below the row, in
                        ' space that the header range does not include.
                        lbl01日付Note.Top = gudt項目Data(intCnt1).mintPosY + C_Top_Note

                        ' A row at tab index 1 always claims mTxtBox, whatever gintIni店舗 holds. A
                        ' later row at index 3 can still replace it when gintIni店舗 is neither 0
                        ' nor 99999.
                        If gudt項目Data(intCnt1).mintIndex = 1 Then
                            ' If no row with mintFlag 1 has mintIndex 1 or 3, no block writes
                            ' mTxtBox and it keeps what it held before this method ran. When
                            ' several rows qualify, the one visited last in the loop wins, because
                            ' each assignment replaces the previous one.
                            mTxtBox = txt01日付From
                        ElseIf gudt項目Data(intCnt1).mintIndex = 3 Then
                            ' A row at tab index 3 takes mTxtBox only when gintIni店舗 is neither 0
                            ' nor 99999. In that state the store boxes are disabled further down,
                            ' so the target moves to this row instead of a disabled box.
                            If (gintIni店舗 = 0 Or gintIni店舗 = 99999) = False Then
                                ' Example: with gintIni店舗 = 7 this test passes, so a date row with
                                ' mintIndex 3 takes mTxtBox. With gintIni店舗 = 0 or 99999 the test
                                ' fails, and mTxtBox is left alone here.
                                mTxtBox = txt01日付From
                            End If
                        End If

                        'タブインデックス
                        txt01日付From.TabIndex = gudt項目Data(intCnt1).mintIndex
                        ' CBool turns a mintTabStop of 0 into False and any nonzero value into
                        ' True, so a stored 2 or -1 also makes the box a tab stop. The From and To
                        ' boxes read the one flag, so both are in the tab order or both are out.
                        ' TabStop False only removes a box from Tab order; it can still be
                        ' clicked.
                        txt01日付From.TabStop = CBool(gudt項目Data(intCnt1).mintTabStop)
                        ' The To box takes its tab index even when mintToTxtFlag leaves it hidden.
                        ' A hidden box is skipped when tabbing, so the gap in the order is
                        ' harmless.
                        txt01日付To.TabIndex = gudt項目Data(intCnt1).mintIndex + 1
                        txt01日付To.TabStop = CBool(gudt項目Data(intCnt1).mintTabStop)

                        '項目名
                        lbl01日付.Text = gudt項目Data(intCnt1).mstrName.Trim

                        '項目Fromから名称台帳を表示／非表示
                        lbl01日付.Visible = True
                        ' Visible and Enabled are both set because this method never resets them.
                        ' Each control's state on entry is whatever it had before.
                        lbl01日付NmFrom.Visible = True
                        txt01日付From.Visible = True
                        lbl01日付.Enabled = True
                        lbl01日付NmFrom.Enabled = True
                        txt01日付From.Enabled = True
                        'ToTextフラグ
                        If gudt項目Data(intCnt1).mintToTxtFlag = 1 Then
                            ' Only a flag of exactly 1 shows the To side. With 0 or any other
                            ' value, the To name label, から and To box are left as they were before
                            ' this call, since nothing in this method sets them to False.
                            lbl01日付NmTo.Visible = True
                            lbl01日付から.Visible = True
                            txt01日付To.Visible = True
                            lbl01日付NmTo.Enabled = True
                            lbl01日付から.Enabled = True
                            txt01日付To.Enabled = True
                        End If

                        'Noteフラグ
                        If gudt項目Data(intCnt1).mintNoteFlag = 1 Then
                            ' The note block runs after the show blocks, so hiding the name labels
                            ' here overrides the True set just above. Swapping the two blocks
                            ' would leave the name labels showing under the note.
                            lbl01日付Note.Visible = True
                            lbl01日付Note.Enabled = True
                            lbl01日付Note.Text = gudt項目Data(intCnt1).mstrNoteContents
                            lbl01日付NmFrom.Visible = False
                            lbl01日付NmFrom.Enabled = False
                            lbl01日付NmTo.Visible = False
                            lbl01日付NmTo.Enabled = False
                        End If

                        'テキストフォーマット
                        txt01日付From.NnsMaxByte = gudt項目Data(intCnt1).mintNnsMaxByte
                        ' NnsMaxByte and MaxLength both come from the one mintNnsMaxByte field,
                        ' and both boxes get it. The two limits therefore never differ within a
                        ' row, and changing the field changes From and To together.
                        txt01日付To.NnsMaxByte = gudt項目Data(intCnt1).mintNnsMaxByte
                        txt01日付From.MaxLength = gudt項目Data(intCnt1).mintNnsMaxByte
                        txt01日付To.MaxLength = gudt項目Data(intCnt1).mintNnsMaxByte

                        'テキストにcmbとtxtのindexをセット
                        txt01日付From.Tag = C_日付
                        ' The Tag holds C_日付, which is also the gudt項目Data index this block reads.
                        ' Code that has only the text box can therefore get back to this row's
                        ' settings through its Tag.
                        txt01日付To.Tag = C_日付

                        'Y座標制限用（一番上のYと一番下のY）
                        If intStartLine > txt01日付From.Top Then
                            ' Example: if this is the first row with flag 1 and its From box has
                            ' Top 40, intStartLine falls from 780 to 40. A later row at Top 70
                            ' leaves it at 40, and one at Top 30 lowers it to 30.
                            intStartLine = txt01日付From.Top
                        End If
                        ' The bottom mark is the From box's Top plus Height, so a taller box
                        ' raises the header even when its Top is unchanged.
                        If intEndLine < txt01日付From.Top + txt01日付From.Height Then
                            intEndLine = txt01日付From.Top + txt01日付From.Height
                        End If

                    End If

                ' The time row is laid out like the date row. It has no combos, and its name is
                ' not trimmed.
                Case C_時間
                    '項目
                    If gudt項目Data(intCnt1).mintFlag = 1 Then

                        '位置をセット
                        lbl02時間.Left = gudt項目Data(intCnt1).mintPosX
                        ' The time row uses the same C_Left_* offsets as the date row. With equal
                        ' mintPosX values the two rows line up column for column, and only
                        ' mintPosY keeps them apart.
                        txt02時間From.Left = gudt項目Data(intCnt1).mintPosX + C_Left_FrTx
                        lbl02時間NmFrom.Left = gudt項目Data(intCnt1).mintPosX + C_Left_FrNm
                        lbl02時間から.Left = gudt項目Data(intCnt1).mintPosX + C_Left_Kara
                        txt02時間To.Left = gudt項目Data(intCnt1).mintPosX + C_Left_ToTx
                        lbl02時間NmTo.Left = gudt項目Data(intCnt1).mintPosX + C_Left_ToNm
                        lbl02時間Note.Left = gudt項目Data(intCnt1).mintPosX + C_Left_FrTx

                        ' Two rows with the same mintPosY would overlap, because this method only
                        ' copies the stored coordinates and never compares rows. Keeping rows
                        ' apart is left to the values in gudt項目Data.
                        lbl02時間.Top = gudt項目Data(intCnt1).mintPosY
                        txt02時間From.Top = gudt項目Data(intCnt1).mintPosY
                        lbl02時間NmFrom.Top = gudt項目Data(intCnt1).mintPosY
                        lbl02時間から.Top = gudt項目Data(intCnt1).mintPosY
                        txt02時間To.Top = gudt項目Data(intCnt1).mintPosY
                        lbl02時間NmTo.Top = gudt項目Data(intCnt1).mintPosY
                        lbl02時間Note.Top = gudt項目Data(intCnt1).mintPosY + C_Top_Note

                        If gudt項目Data(intCnt1).mintIndex = 1 Then
                            ' The claim rule matches the date row's. This condition lists 99999
                            ' before 0, which gives the same result: VB's Or evaluates both sides,
                            ' and their order does not change the outcome.
                            mTxtBox = txt02時間From
                        ElseIf gudt項目Data(intCnt1).mintIndex = 3 Then
                            If (gintIni店舗 = 99999 Or gintIni店舗 = 0) = False Then
                                mTxtBox = txt02時間From
                            End If
                        End If

                        'タブインデックス
                        txt02時間From.TabIndex = gudt項目Data(intCnt1).mintIndex
                        txt02時間From.TabStop = CBool(gudt項目Data(intCnt1).mintTabStop)
                        ' Example: mintIndex 5 gives the From box TabIndex 5 and the To box 6. A
                        ' row whose mintIndex is 6 would then share the number 6 with this To box,
                        ' so rows need indices at least 2 apart to keep distinct tab numbers.
                        txt02時間To.TabIndex = gudt項目Data(intCnt1).mintIndex + 1
                        txt02時間To.TabStop = CBool(gudt項目Data(intCnt1).mintTabStop)

                        '項目名
                        lbl02時間.Text = gudt項目Data(intCnt1).mstrName

                        '項目Fromから名称台帳を表示／非表示
                        lbl02時間.Visible = True
                        ' The time row shows the From side first; the To side follows only with
                        ' the ToText flag.
                        lbl02時間NmFrom.Visible = True
                        txt02時間From.Visible = True
                        lbl02時間.Enabled = True
                        lbl02時間NmFrom.Enabled = True
                        txt02時間From.Enabled = True
                        'ToTextフラグ
                        If gudt項目Data(intCnt1).mintToTxtFlag = 1 Then
                            ' Only the To side depends on mintToTxtFlag. The From side was shown
                            ' above whatever the flag holds, so a time row with mintFlag 1 offers
                            ' at least its From box.
                            lbl02時間NmTo.Visible = True
                            txt02時間To.Visible = True
                            lbl02時間から.Visible = True
                            lbl02時間NmTo.Enabled = True
                            lbl02時間から.Enabled = True
                            txt02時間To.Enabled = True
                        End If

                        'Noteフラグ
                        If gudt項目Data(intCnt1).mintNoteFlag = 1 Then
                            ' With a note, this row hides only the name labels, and both text
                            ' boxes stay as inputs.
                            lbl02時間Note.Visible = True
                            lbl02時間Note.Enabled = True
                            lbl02時間Note.Text = gudt項目Data(intCnt1).mstrNoteContents
                            lbl02時間NmFrom.Visible = False
                            lbl02時間NmFrom.Enabled = False
                            lbl02時間NmTo.Visible = False
                            lbl02時間NmTo.Enabled = False
                        End If

                        'テキストフォーマット
                        txt02時間From.NnsMaxByte = gudt項目Data(intCnt1).mintNnsMaxByte
                        ' The length limits are set on the To box even when it stays hidden, so
                        ' they are already in place if a later call shows the To side.
                        txt02時間To.NnsMaxByte = gudt項目Data(intCnt1).mintNnsMaxByte
                        txt02時間From.MaxLength = gudt項目Data(intCnt1).mintNnsMaxByte
                        txt02時間To.MaxLength = gudt項目Data(intCnt1).mintNnsMaxByte

                        'テキストにcmbとtxtのindexをセット
                        txt02時間From.Tag = C_時間
                        ' Both boxes get the same Tag, C_時間. Code reading the Tag can tell which
                        ' row a box belongs to, but not whether it is the From or the To box.
                        txt02時間To.Tag = C_時間

                        'Y座標制限用（一番上のYと一番下のY）
                        If intStartLine > txt02時間From.Top Then
                            ' Example: with the date row at Top 40 and Height 22 and this row at
                            ' Top 70 and Height 22, the marks become 40 and 92 once both rows are
                            ' done.
                            intStartLine = txt02時間From.Top
                        End If
                        If intEndLine < txt02時間From.Top + txt02時間From.Height Then
                            intEndLine = txt02時間From.Top + txt02時間From.Height
                        End If

                    End If

                ' The store row is the only row whose initial value and enabled state depend on
                ' the startup store variables.
                Case C_店舗
                    '項目
                    If gudt項目Data(intCnt1).mintFlag = 1 Then

                        '位置をセット
                        lbl03店舗.Left = gudt項目Data(intCnt1).mintPosX
                        txt03店舗From.Left = gudt項目Data(intCnt1).mintPosX + C_Left_FrTx
                        ' The combos have their own offsets, C_Left_FrCm and C_Left_ToCm, separate
                        ' from the text box offsets, so they can overlap or sit beside the text
                        ' boxes depending on those constants.
                        cbo03店舗_F.Left = gudt項目Data(intCnt1).mintPosX + C_Left_FrCm
                        lbl03店舗NmFrom.Left = gudt項目Data(intCnt1).mintPosX + C_Left_FrNm
                        lbl03店舗から.Left = gudt項目Data(intCnt1).mintPosX + C_Left_Kara
                        ' The To text box uses the shared C_Left_ToTx offset and its combo uses
                        ' C_Left_ToCm. These are the same two offsets the other combo rows use on
                        ' their To side, so the store row lines up with them.
                        txt03店舗To.Left = gudt項目Data(intCnt1).mintPosX + C_Left_ToTx
                        cbo03店舗_T.Left = gudt項目Data(intCnt1).mintPosX + C_Left_ToCm
                        lbl03店舗NmTo.Left = gudt項目Data(intCnt1).mintPosX + C_Left_ToNm
                        lbl03店舗Note.Left = gudt項目Data(intCnt1).mintPosX + C_Left_FrTx

                        lbl03店舗.Top = gudt項目Data(intCnt1).mintPosY
                        ' The combos share the row's mintPosY with the text boxes. A combo taller
                        ' than the text box can reach below the box's bottom, and the header range
                        ' cannot see that, because it reads only the From text box.
                        cbo03店舗_F.Top = gudt項目Data(intCnt1).mintPosY
                        txt03店舗From.Top = gudt項目Data(intCnt1).mintPosY
                        lbl03店舗NmFrom.Top = gudt項目Data(intCnt1).mintPosY
                        lbl03店舗から.Top = gudt項目Data(intCnt1).mintPosY
                        cbo03店舗_T.Top = gudt項目Data(intCnt1).mintPosY
                        txt03店舗To.Top = gudt項目Data(intCnt1).mintPosY
                        lbl03店舗NmTo.Top = gudt項目Data(intCnt1).mintPosY
                        lbl03店舗Note.Top = gudt項目Data(intCnt1).mintPosY + C_Top_Note

                        ' The store row claims mTxtBox only when gintIni店舗 is 0 or 99999 and its
                        ' own tab index is 1. Otherwise its boxes are disabled below, and another
                        ' row must take the target.
                        If (gintIni店舗 = 99999 Or gintIni店舗 = 0) = True Then
                            ' Example: with gintIni店舗 = 0 and mintIndex 1, mTxtBox becomes the
                            ' store From box. A later row at index 3 cannot replace it, since that
                            ' row's test needs gintIni店舗 to be neither 0 nor 99999; only a later
                            ' row at index 1 could.
                            If gudt項目Data(intCnt1).mintIndex = 1 Then
                                mTxtBox = txt03店舗From
                            End If
                        End If

                        'タブインデックス
                        txt03店舗From.TabIndex = gudt項目Data(intCnt1).mintIndex
                        ' The TabStop values apply to the text boxes only. The combos keep their
                        ' own tab settings.
                        txt03店舗From.TabStop = CBool(gudt項目Data(intCnt1).mintTabStop)
                        ' Example: mintIndex 1 makes the From box TabIndex 1 and the To box 2.
                        ' This leaves 3 free for the next row, which matches the index-3 test the
                        ' other rows use.
                        txt03店舗To.TabIndex = gudt項目Data(intCnt1).mintIndex + 1
                        txt03店舗To.TabStop = CBool(gudt項目Data(intCnt1).mintTabStop)

                        '項目名
                        lbl03店舗.Text = gudt項目Data(intCnt1).mstrName

                        '項目Fromから名称台帳を表示／非表示
                        lbl03店舗.Visible = True
                        ' The combos are shown and enabled with the text boxes, then may be hidden
                        ' by the Note block and disabled by the gintIni店舗 check.
                        cbo03店舗_F.Visible = True
                        txt03店舗From.Visible = True
                        lbl03店舗NmFrom.Visible = True
                        lbl03店舗.Enabled = True
                        cbo03店舗_F.Enabled = True
                        txt03店舗From.Enabled = True
                        lbl03店舗NmFrom.Enabled = True
                        'ToTextフラグ
                        If gudt項目Data(intCnt1).mintToTxtFlag = 1 Then
                            lbl03店舗から.Visible = True
                            cbo03店舗_T.Visible = True
                            ' The Enabled = True set here is provisional. The gintIni店舗 check
                            ' further down turns it off again for both To inputs when gintIni店舗 is
                            ' neither 0 nor 99999.
                            txt03店舗To.Visible = True
                            lbl03店舗NmTo.Visible = True
                            lbl03店舗から.Enabled = True
                            cbo03店舗_T.Enabled = True
                            txt03店舗To.Enabled = True
                            lbl03店舗NmTo.Enabled = True
                        End If

                        'Noteフラグ
                        If gudt項目Data(intCnt1).mintNoteFlag = 1 Then
                            ' With a note, the store row hides the name labels and both combos but
                            ' keeps both text boxes visible.
                            lbl03店舗NmFrom.Visible = False
                            lbl03店舗NmFrom.Enabled = False
                            cbo03店舗_F.Visible = False
                            cbo03店舗_F.Enabled = False
                            lbl03店舗NmTo.Visible = False
                            lbl03店舗NmTo.Enabled = False
                            cbo03店舗_T.Visible = False
                            cbo03店舗_T.Enabled = False
                            lbl03店舗Note.Visible = True
                            lbl03店舗Note.Enabled = True
                            lbl03店舗Note.Text = gudt項目Data(intCnt1).mstrNoteContents
                        End If

                        ' This must stay after the blocks above, which set Enabled = True on these text
                        ' boxes and combos.
                        If (gintIni店舗 = 99999 Or gintIni店舗 = 0) = False Then
                            ' Example: gintIni店舗 = 12 fails the 0-or-99999 test, so the two text
                            ' boxes and two combos end up disabled, though still visible when
                            ' their show flags are 1. The item label, から and name labels keep
                            ' Enabled = True.
                            txt03店舗From.Enabled = False
                            txt03店舗To.Enabled = False
                            cbo03店舗_F.Enabled = False
                            cbo03店舗_T.Enabled = False
                        End If

                        '***Add 2012/01/10 起動時処理対象店舗コードを初期値とする
                        If gintIni処理店舗 = 99999 Then
                            ' The initial text comes from gintIni処理店舗, not gintIni店舗, which drives
                            ' the enable test above. The two values are tested apart, so either
                            ' branch here can pair with either enable state. With gintIni処理店舗 =
                            ' 99999, the four inputs take the stored mlngInitFrom and mlngInitTo
                            ' values.
                            txt03店舗From.Text = CStr(gudt項目Data(intCnt1).mlngInitFrom)
                            txt03店舗To.Text = CStr(gudt項目Data(intCnt1).mlngInitTo)
                            cbo03店舗_F.Text = CStr(gudt項目Data(intCnt1).mlngInitFrom)
                            cbo03店舗_T.Text = CStr(gudt項目Data(intCnt1).mlngInitTo)
                        Else
                            ' With a single store value, only the text boxes receive it. The
                            ' combos keep whatever text they held before.
                            txt03店舗From.Text = CStr(gintIni処理店舗)
                            txt03店舗To.Text = CStr(gintIni処理店舗)
                        End If

                        'テキストフォーマット
                        txt03店舗From.NnsMaxByte = gudt項目Data(intCnt1).mintNnsMaxByte
                        txt03店舗To.NnsMaxByte = gudt項目Data(intCnt1).mintNnsMaxByte
                        txt03店舗From.MaxLength = gudt項目Data(intCnt1).mintNnsMaxByte
                        txt03店舗To.MaxLength = gudt項目Data(intCnt1).mintNnsMaxByte
                        ' The combos get the same mintNnsMaxByte limit as the text boxes. The
                        ' limit therefore applies whichever of the two inputs for a side is in
                        ' use.
                        cbo03店舗_F.MaxLength = gudt項目Data(intCnt1).mintNnsMaxByte
                        cbo03店舗_T.MaxLength = gudt項目Data(intCnt1).mintNnsMaxByte

                        'テキストにcmbとtxtのindexをセット
                        txt03店舗From.Tag = C_店舗
                        ' Both store text boxes carry C_店舗 in Tag. The combos get no Tag here, so
                        ' they keep any Tag they had before.
                        txt03店舗To.Tag = C_店舗

                        'Y座標制限用（一番上のYと一番下のY）
                        If intStartLine > txt03店舗From.Top Then
                            ' The store row counts in the header range even when its inputs are
                            ' disabled.
                            intStartLine = txt03店舗From.Top
                        End If
                        If intEndLine < txt03店舗From.Top + txt03店舗From.Height Then
                            ' Only the From text box feeds the marks. The store combos, name
                            ' labels and note label leave the header height unchanged even when
                            ' they are taller or placed lower.
                            intEndLine = txt03店舗From.Top + txt03店舗From.Height
                        End If

                    End If

                ' Rows 4 to 9 pair each text box with a combo on both sides.
                Case C_大分類
                    '項目
                    If gudt項目Data(intCnt1).mintFlag = 1 Then

                        '位置をセット
                        lbl04大分類.Left = gudt項目Data(intCnt1).mintPosX
                        ' Combo rows follow the store row's placement: text box at C_Left_FrTx,
                        ' combo at C_Left_FrCm and name label at C_Left_FrNm. The To side uses the
                        ' same three roles with the To offsets.
                        txt04大分類From.Left = gudt項目Data(intCnt1).mintPosX + C_Left_FrTx
                        cbo04大分類_F.Left = gudt項目Data(intCnt1).mintPosX + C_Left_FrCm
                        lbl04大分類NmFrom.Left = gudt項目Data(intCnt1).mintPosX + C_Left_FrNm
                        lbl04大分類から.Left = gudt項目Data(intCnt1).mintPosX + C_Left_Kara
                        txt04大分類To.Left = gudt項目Data(intCnt1).mintPosX + C_Left_ToTx
                        cbo04大分類_T.Left = gudt項目Data(intCnt1).mintPosX + C_Left_ToCm
                        lbl04大分類NmTo.Left = gudt項目Data(intCnt1).mintPosX + C_Left_ToNm

                        lbl04大分類.Top = gudt項目Data(intCnt1).mintPosY
                        txt04大分類From.Top = gudt項目Data(intCnt1).mintPosY
                        cbo04大分類_F.Top = gudt項目Data(intCnt1).mintPosY
                        lbl04大分類NmFrom.Top = gudt項目Data(intCnt1).mintPosY
                        lbl04大分類から.Top = gudt項目Data(intCnt1).mintPosY
                        txt04大分類To.Top = gudt項目Data(intCnt1).mintPosY
                        cbo04大分類_T.Top = gudt項目Data(intCnt1).mintPosY
                        lbl04大分類NmTo.Top = gudt項目Data(intCnt1).mintPosY
                        ' The note label is placed whatever mintNoteFlag holds. Placement alone
                        ' does not show it, because only the note block sets its Visible.
                        lbl04大分類Note.Left = gudt項目Data(intCnt1).mintPosX + C_Left_FrTx
                        lbl04大分類Note.Top = gudt項目Data(intCnt1).mintPosY + C_Top_Note

                        ' Same claim rule as the date row: index 1 claims mTxtBox whatever
                        ' gintIni店舗 holds, and index 3 claims only when gintIni店舗 is neither 0 nor
                        ' 99999.
                        If gudt項目Data(intCnt1).mintIndex = 1 Then
                            mTxtBox = txt04大分類From
                        ElseIf gudt項目Data(intCnt1).mintIndex = 3 Then
                            If (gintIni店舗 = 99999 Or gintIni店舗 = 0) = False Then
                                mTxtBox = txt04大分類From
                            End If
                        End If

                        'タブインデックス
                        txt04大分類From.TabIndex = gudt項目Data(intCnt1).mintIndex
                        txt04大分類From.TabStop = CBool(gudt項目Data(intCnt1).mintTabStop)
                        ' Example: mintIndex 7 gives TabIndex 7 to the From box and 8 to the To
                        ' box. The two combos get no TabIndex here and keep the values they had.
                        txt04大分類To.TabIndex = gudt項目Data(intCnt1).mintIndex + 1
                        txt04大分類To.TabStop = CBool(gudt項目Data(intCnt1).mintTabStop)

                        '項目名
                        lbl04大分類.Text = gudt項目Data(intCnt1).mstrName

                        '項目Fromから名称台帳を表示／非表示
                        lbl04大分類.Visible = True
                        txt04大分類From.Visible = True
                        cbo04大分類_F.Visible = True
                        lbl04大分類NmFrom.Visible = True
                        lbl04大分類.Enabled = True
                        txt04大分類From.Enabled = True
                        cbo04大分類_F.Enabled = True
                        lbl04大分類NmFrom.Enabled = True
                        'ToTextフラグ
                        If gudt項目Data(intCnt1).mintToTxtFlag = 1 Then
                            ' With mintToTxtFlag 1 the To text box and To combo are shown and
                            ' enabled. The note block below can still hide them, because it runs
                            ' afterwards.
                            lbl04大分類から.Visible = True
                            lbl04大分類NmTo.Visible = True
                            txt04大分類To.Visible = True
                            cbo04大分類_T.Visible = True
                            lbl04大分類から.Enabled = True
                            txt04大分類To.Enabled = True
                            cbo04大分類_T.Enabled = True
                            lbl04大分類NmTo.Enabled = True
                        End If

                        'Noteフラグ
                        If gudt項目Data(intCnt1).mintNoteFlag = 1 Then
                            ' With a note, this row hides every input, leaving the item label, から
                            ' and the note.
                            lbl04大分類Note.Visible = True
                            lbl04大分類Note.Enabled = True
                            lbl04大分類Note.Text = gudt項目Data(intCnt1).mstrNoteContents
                            txt04大分類From.Visible = False
                            txt04大分類From.Enabled = False
                            cbo04大分類_F.Visible = False
                            cbo04大分類_F.Enabled = False
                            lbl04大分類NmFrom.Visible = False
                            lbl04大分類NmFrom.Enabled = False
                            txt04大分類To.Visible = False
                            txt04大分類To.Enabled = False
                            cbo04大分類_T.Visible = False
                            cbo04大分類_T.Enabled = False
                            lbl04大分類NmTo.Visible = False
                            lbl04大分類NmTo.Enabled = False
                        End If

                        ' This runs after the Note block and writes values even into hidden boxes.
                        ' Those values stay in the controls whether or not they are shown.
                        txt04大分類From.Text = CStr(gudt項目Data(intCnt1).mlngInitFrom)
                        ' Each text box and its combo get the same text: From box and From combo
                        ' share mlngInitFrom, and To box and To combo share mlngInitTo. Both
                        ' inputs for a side therefore start with equal values.
                        cbo04大分類_F.Text = CStr(gudt項目Data(intCnt1).mlngInitFrom)
                        txt04大分類To.Text = CStr(gudt項目Data(intCnt1).mlngInitTo)
                        cbo04大分類_T.Text = CStr(gudt項目Data(intCnt1).mlngInitTo)

                        'テキストフォーマット
                        txt04大分類From.NnsMaxByte = gudt項目Data(intCnt1).mintNnsMaxByte
                        txt04大分類To.NnsMaxByte = gudt項目Data(intCnt1).mintNnsMaxByte
                        txt04大分類From.MaxLength = gudt項目Data(intCnt1).mintNnsMaxByte
                        ' The combos get the same limit as their text boxes, so typing into either
                        ' input of a side is capped by the same mintNnsMaxByte.
                        cbo04大分類_F.MaxLength = gudt項目Data(intCnt1).mintNnsMaxByte
                        txt04大分類To.MaxLength = gudt項目Data(intCnt1).mintNnsMaxByte
                        cbo04大分類_T.MaxLength = gudt項目Data(intCnt1).mintNnsMaxByte

                        'テキストにcmbとtxtのindexをセット
                        txt04大分類From.Tag = C_大分類
                        ' The Tag C_大分類 equals the index read for this row, so the Tag leads back
                        ' to this row's entry in gudt項目Data.
                        txt04大分類To.Tag = C_大分類

                        'Y座標制限用（一番上のYと一番下のY）
                        If intStartLine > txt04大分類From.Top Then
                            ' The header range reads the From box even when the note block has
                            ' hidden it. A hidden row with a note therefore still sets the top and
                            ' bottom marks.
                            intStartLine = txt04大分類From.Top
                        End If
                        If intEndLine < txt04大分類From.Top + txt04大分類From.Height Then
                            intEndLine = txt04大分類From.Top + txt04大分類From.Height
                        End If

                    End If

                ' This block follows the same steps, in the same order, as the C_大分類 block: place,
                ' claim mTxtBox, tab order, label, show, note, initial text, length limits, Tag
                ' and header range. Only the control names and the note block's choices differ.
                Case C_分類
                    '項目
                    If gudt項目Data(intCnt1).mintFlag = 1 Then

                        '位置をセット
                        lbl05分類.Left = gudt項目Data(intCnt1).mintPosX
                        txt05分類From.Left = gudt項目Data(intCnt1).mintPosX + C_Left_FrTx
                        cbo05分類_F.Left = gudt項目Data(intCnt1).mintPosX + C_Left_FrCm
                        lbl05分類NmFrom.Left = gudt項目Data(intCnt1).mintPosX + C_Left_FrNm
                        lbl05分類から.Left = gudt項目Data(intCnt1).mintPosX + C_Left_Kara
                        txt05分類To.Left = gudt項目Data(intCnt1).mintPosX + C_Left_ToTx
                        cbo05分類_T.Left = gudt項目Data(intCnt1).mintPosX + C_Left_ToCm
                        lbl05分類NmTo.Left = gudt項目Data(intCnt1).mintPosX + C_Left_ToNm
                        lbl05分類Note.Left = gudt項目Data(intCnt1).mintPosX + C_Left_FrTx

                        lbl05分類.Top = gudt項目Data(intCnt1).mintPosY
                        txt05分類From.Top = gudt項目Data(intCnt1).mintPosY
                        cbo05分類_F.Top = gudt項目Data(intCnt1).mintPosY
                        lbl05分類NmFrom.Top = gudt項目Data(intCnt1).mintPosY
                        lbl05分類から.Top = gudt項目Data(intCnt1).mintPosY
                        txt05分類To.Top = gudt項目Data(intCnt1).mintPosY
                        cbo05分類_T.Top = gudt項目Data(intCnt1).mintPosY
                        lbl05分類NmTo.Top = gudt項目Data(intCnt1).mintPosY
                        lbl05分類Note.Top = gudt項目Data(intCnt1).mintPosY + C_Top_Note

                        ' Same claim rule as the date row. Since a later row in the loop can
                        ' overwrite the claim, the one finally kept depends on loop order and not
                        ' on screen position.
                        If gudt項目Data(intCnt1).mintIndex = 1 Then
                            mTxtBox = txt05分類From
                        ElseIf gudt項目Data(intCnt1).mintIndex = 3 Then
                            If (gintIni店舗 = 99999 Or gintIni店舗 = 0) = False Then
                                mTxtBox = txt05分類From
                            End If
                        End If

                        'タブインデックス
                        txt05分類From.TabIndex = gudt項目Data(intCnt1).mintIndex
                        txt05分類From.TabStop = CBool(gudt項目Data(intCnt1).mintTabStop)
                        ' Example: mintIndex 9 gives 9 to the From box and 10 to the To box. A row
                        ' whose mintIndex is 10 would share 10 with this To box.
                        txt05分類To.TabIndex = gudt項目Data(intCnt1).mintIndex + 1
                        txt05分類To.TabStop = CBool(gudt項目Data(intCnt1).mintTabStop)

                        '項目名
                        lbl05分類.Text = gudt項目Data(intCnt1).mstrName

                        '項目Fromから名称台帳を表示／非表示
                        lbl05分類.Visible = True
                        lbl05分類NmFrom.Visible = True
                        cbo05分類_F.Visible = True
                        txt05分類From.Visible = True
                        lbl05分類.Enabled = True
                        txt05分類From.Enabled = True
                        cbo05分類_F.Enabled = True
                        lbl05分類NmFrom.Enabled = True
                        'ToTextフラグ
                        If gudt項目Data(intCnt1).mintToTxtFlag = 1 Then
                            ' The To combo is shown and enabled here with the rest of the To side.
                            ' Under a note, this row's note block does not touch the To combo, so
                            ' it keeps the state set here.
                            lbl05分類から.Visible = True
                            txt05分類To.Visible = True
                            cbo05分類_T.Visible = True
                            lbl05分類NmTo.Visible = True
                            lbl05分類から.Enabled = True
                            txt05分類To.Enabled = True
                            cbo05分類_T.Enabled = True
                            lbl05分類NmTo.Enabled = True
                        End If

                        'Noteフラグ
                        If gudt項目Data(intCnt1).mintNoteFlag = 1 Then
                            ' With a note, this row hides both text boxes, the From combo and the
                            ' name labels, and clears Enabled on each of them.
                            lbl05分類Note.Visible = True
                            lbl05分類Note.Enabled = True
                            lbl05分類Note.Text = gudt項目Data(intCnt1).mstrNoteContents
                            txt05分類From.Visible = False
                            txt05分類From.Enabled = False
                            cbo05分類_F.Visible = False
                            cbo05分類_F.Enabled = False
                            lbl05分類NmFrom.Visible = False
                            lbl05分類NmFrom.Enabled = False
                            txt05分類To.Visible = False
                            txt05分類To.Enabled = False
                            lbl05分類NmTo.Visible = False
                            lbl05分類NmTo.Enabled = False
                        End If

                        ' The text is written after the note block, so hidden boxes still receive
                        ' mlngInitFrom and mlngInitTo. If the stored value is the number 0, the
                        ' box shows "0" instead of staying blank.
                        txt05分類From.Text = CStr(gudt項目Data(intCnt1).mlngInitFrom)
                        cbo05分類_F.Text = CStr(gudt項目Data(intCnt1).mlngInitFrom)
                        txt05分類To.Text = CStr(gudt項目Data(intCnt1).mlngInitTo)
                        ' The To combo mirrors the To text box, as on the From side, so both
                        ' inputs of each side start with the same value.
                        cbo05分類_T.Text = CStr(gudt項目Data(intCnt1).mlngInitTo)

                        'テキストフォーマット
                        txt05分類From.NnsMaxByte = gudt項目Data(intCnt1).mintNnsMaxByte
                        txt05分類To.NnsMaxByte = gudt項目Data(intCnt1).mintNnsMaxByte
                        txt05分類From.MaxLength = gudt項目Data(intCnt1).mintNnsMaxByte
                        ' Each combo gets the same cap as the text box on its side, so both inputs
                        ' on one side accept the same amount of text.
                        cbo05分類_F.MaxLength = gudt項目Data(intCnt1).mintNnsMaxByte
                        txt05分類To.MaxLength = gudt項目Data(intCnt1).mintNnsMaxByte
                        cbo05分類_T.MaxLength = gudt項目Data(intCnt1).mintNnsMaxByte

                        'テキストにcmbとtxtのindexをセット
                        txt05分類From.Tag = C_分類
                        ' Both boxes of this row carry C_分類, which is the same index the block
                        ' read.
                        txt05分類To.Tag = C_分類

                        'Y座標制限用（一番上のYと一番下のY）
                        If intStartLine > txt05分類From.Top Then
                            ' Example: a From box at Top 150 and Height 22 sets intEndLine to 172
                            ' if no row so far reached lower. The top mark changes only if 150 is
                            ' above every earlier top.
                            intStartLine = txt05分類From.Top
                        End If
                        If intEndLine < txt05分類From.Top + txt05分類From.Height Then
                            intEndLine = txt05分類From.Top + txt05分類From.Height
                        End If

                    End If

                ' This block's note handling differs from the combo rows above. It keeps
                ' txt06部門From shown and enabled and still writes both initial values, so the
                ' hidden To box holds mlngInitTo as text.
                Case C_部門
                    '項目
                    If gudt項目Data(intCnt1).mintFlag = 1 Then

                        '位置をセット
                        lbl06部門.Left = gudt項目Data(intCnt1).mintPosX
                        ' The placement offsets match the other combo rows, so with equal mintPosX
                        ' the columns of these rows line up.
                        txt06部門From.Left = gudt項目Data(intCnt1).mintPosX + C_Left_FrTx
                        cbo06部門_F.Left = gudt項目Data(intCnt1).mintPosX + C_Left_FrCm
                        lbl06部門NmFrom.Left = gudt項目Data(intCnt1).mintPosX + C_Left_FrNm
                        lbl06部門から.Left = gudt項目Data(intCnt1).mintPosX + C_Left_Kara
                        txt06部門To.Left = gudt項目Data(intCnt1).mintPosX + C_Left_ToTx
                        cbo06部門_T.Left = gudt項目Data(intCnt1).mintPosX + C_Left_ToCm
                        lbl06部門NmTo.Left = gudt項目Data(intCnt1).mintPosX + C_Left_ToNm
                        lbl06部門Note.Left = gudt項目Data(intCnt1).mintPosX + C_Left_FrTx

                        lbl06部門.Top = gudt項目Data(intCnt1).mintPosY
                        txt06部門From.Top = gudt項目Data(intCnt1).mintPosY
                        cbo06部門_F.Top = gudt項目Data(intCnt1).mintPosY
                        lbl06部門NmFrom.Top = gudt項目Data(intCnt1).mintPosY
                        lbl06部門から.Top = gudt項目Data(intCnt1).mintPosY
                        txt06部門To.Top = gudt項目Data(intCnt1).mintPosY
                        cbo06部門_T.Top = gudt項目Data(intCnt1).mintPosY
                        lbl06部門NmTo.Top = gudt項目Data(intCnt1).mintPosY
                        lbl06部門Note.Top = gudt項目Data(intCnt1).mintPosY + C_Top_Note

                        ' Same claim rule as the date row: index 1 claims whatever gintIni店舗
                        ' holds, and index 3 claims only when gintIni店舗 is neither 0 nor 99999.
                        If gudt項目Data(intCnt1).mintIndex = 1 Then
                            mTxtBox = txt06部門From
                        ElseIf gudt項目Data(intCnt1).mintIndex = 3 Then
                            If (gintIni店舗 = 99999 Or gintIni店舗 = 0) = False Then
                                mTxtBox = txt06部門From
                            End If
                        End If

                        'タブインデックス
                        txt06部門From.TabIndex = gudt項目Data(intCnt1).mintIndex
                        txt06部門From.TabStop = CBool(gudt項目Data(intCnt1).mintTabStop)
                        ' Example: mintIndex 11 gives 11 to the From box and 12 to the To box. The
                        ' From box's TabStop is still used under a note, because that box stays
                        ' visible.
                        txt06部門To.TabIndex = gudt項目Data(intCnt1).mintIndex + 1
                        txt06部門To.TabStop = CBool(gudt項目Data(intCnt1).mintTabStop)

                        '項目名
                        lbl06部門.Text = gudt項目Data(intCnt1).mstrName

                        '項目Fromから名称台帳を表示／非表示
                        lbl06部門.Visible = True
                        txt06部門From.Visible = True
                        cbo06部門_F.Visible = True
                        lbl06部門NmFrom.Visible = True
                        lbl06部門.Enabled = True
                        txt06部門From.Enabled = True
                        cbo06部門_F.Enabled = True
                        lbl06部門NmFrom.Enabled = True
                        'ToTextフラグ
                        If gudt項目Data(intCnt1).mintToTxtFlag = 1 Then
                            ' These are the controls the note block below hides again. With both
                            ' flags 1, the To side ends hidden whatever this block set.
                            lbl06部門から.Visible = True
                            txt06部門To.Visible = True
                            cbo06部門_T.Visible = True
                            lbl06部門NmTo.Visible = True
                            lbl06部門から.Enabled = True
                            txt06部門To.Enabled = True
                            cbo06部門_T.Enabled = True
                            lbl06部門NmTo.Enabled = True
                        End If

                        'Noteフラグ
                        If gudt項目Data(intCnt1).mintNoteFlag = 1 Then
                            lbl06部門Note.Visible = True
                            lbl06部門Note.Enabled = True
                            lbl06部門Note.Text = gudt項目Data(intCnt1).mstrNoteContents
                            ' With a note, only the From text box of this row stays as an input.
                            ' The combos, the To box and the name labels are hidden.
                            cbo06部門_F.Visible = False
                            cbo06部門_F.Enabled = False
                            lbl06部門NmFrom.Visible = False
                            lbl06部門NmFrom.Enabled = False
                            ' The から label is hidden here together with the To side. Under a note,
                            ' this row shows only its item label, the From box and the note.
                            lbl06部門から.Visible = False
                            txt06部門To.Visible = False
                            txt06部門To.Enabled = False
                            cbo06部門_T.Visible = False
                            cbo06部門_T.Enabled = False
                            lbl06部門NmTo.Visible = False
                            lbl06部門NmTo.Enabled = False
                        End If

                        ' The From combo is hidden under a note, yet it still gets mlngInitFrom
                        ' here, so From box and From combo hold the same text either way.
                        txt06部門From.Text = CStr(gudt項目Data(intCnt1).mlngInitFrom)
                        cbo06部門_F.Text = CStr(gudt項目Data(intCnt1).mlngInitFrom)
                        txt06部門To.Text = CStr(gudt項目Data(intCnt1).mlngInitTo)
                        cbo06部門_T.Text = CStr(gudt項目Data(intCnt1).mlngInitTo)

                        'テキストフォーマット
                        txt06部門From.NnsMaxByte = gudt項目Data(intCnt1).mintNnsMaxByte
                        txt06部門To.NnsMaxByte = gudt項目Data(intCnt1).mintNnsMaxByte
                        txt06部門From.MaxLength = gudt項目Data(intCnt1).mintNnsMaxByte
                        ' Both combos get the limit even under a note, where they are hidden and
                        ' disabled.
                        cbo06部門_F.MaxLength = gudt項目Data(intCnt1).mintNnsMaxByte
                        txt06部門To.MaxLength = gudt項目Data(intCnt1).mintNnsMaxByte
                        cbo06部門_T.MaxLength = gudt項目Data(intCnt1).mintNnsMaxByte

                        'テキストにcmbとtxtのindexをセット
                        txt06部門From.Tag = C_部門
                        ' The Tag C_部門 is set on both boxes, including the To box that a note
                        ' hides.
                        txt06部門To.Tag = C_部門

                        'Y座標制限用（一番上のYと一番下のY）
                        If intStartLine > txt06部門From.Top Then
                            ' Example: a From box at Top 20 lowers intStartLine to 20 when every
                            ' earlier row sat lower. That also raises the header height, because
                            ' the tail of this method adds intStartLine to the bottom mark.
                            intStartLine = txt06部門From.Top
                        End If
                        If intEndLine < txt06部門From.Top + txt06部門From.Height Then
                            intEndLine = txt06部門From.Top + txt06部門From.Height
                        End If

                    End If

                ' Same layout as row 4, but only the text boxes receive initial values.
                Case C_仕入
                    '項目
                    If gudt項目Data(intCnt1).mintFlag = 1 Then

                        '位置をセット
                        lbl07仕入.Left = gudt項目Data(intCnt1).mintPosX
                        ' Same placement offsets as the other combo rows. The combos of this row
                        ' are placed and sized here but get no text below.
                        txt07仕入From.Left = gudt項目Data(intCnt1).mintPosX + C_Left_FrTx
                        cbo07仕入_F.Left = gudt項目Data(intCnt1).mintPosX + C_Left_FrCm
                        lbl07仕入NmFrom.Left = gudt項目Data(intCnt1).mintPosX + C_Left_FrNm
                        lbl07仕入から.Left = gudt項目Data(intCnt1).mintPosX + C_Left_Kara
                        txt07仕入To.Left = gudt項目Data(intCnt1).mintPosX + C_Left_ToTx
                        cbo07仕入_T.Left = gudt項目Data(intCnt1).mintPosX + C_Left_ToCm
                        lbl07仕入NmTo.Left = gudt項目Data(intCnt1).mintPosX + C_Left_ToNm
                        lbl07仕入Note.Left = gudt項目Data(intCnt1).mintPosX + C_Left_FrTx

                        lbl07仕入.Top = gudt項目Data(intCnt1).mintPosY
                        txt07仕入From.Top = gudt項目Data(intCnt1).mintPosY
                        cbo07仕入_F.Top = gudt項目Data(intCnt1).mintPosY
                        lbl07仕入NmFrom.Top = gudt項目Data(intCnt1).mintPosY
                        lbl07仕入から.Top = gudt項目Data(intCnt1).mintPosY
                        txt07仕入To.Top = gudt項目Data(intCnt1).mintPosY
                        cbo07仕入_T.Top = gudt項目Data(intCnt1).mintPosY
                        lbl07仕入NmTo.Top = gudt項目Data(intCnt1).mintPosY
                        lbl07仕入Note.Top = gudt項目Data(intCnt1).mintPosY + C_Top_Note

                        ' Same claim rule as the date row. A claim here can still be replaced by
                        ' any later row in the loop that meets the rule.
                        If gudt項目Data(intCnt1).mintIndex = 1 Then
                            mTxtBox = txt07仕入From
                        ElseIf gudt項目Data(intCnt1).mintIndex = 3 Then
                            If (gintIni店舗 = 99999 Or gintIni店舗 = 0) = False Then
                                mTxtBox = txt07仕入From
                            End If
                        End If

                        'タブインデックス
                        txt07仕入From.TabIndex = gudt項目Data(intCnt1).mintIndex
                        txt07仕入From.TabStop = CBool(gudt項目Data(intCnt1).mintTabStop)
                        ' Example: mintIndex 13 gives 13 to the From box and 14 to the To box.
                        txt07仕入To.TabIndex = gudt項目Data(intCnt1).mintIndex + 1
                        txt07仕入To.TabStop = CBool(gudt項目Data(intCnt1).mintTabStop)

                        '項目名
                        lbl07仕入.Text = gudt項目Data(intCnt1).mstrName

                        '項目Fromから名称台帳を表示／非表示
                        lbl07仕入.Visible = True
                        txt07仕入From.Visible = True
                        cbo07仕入_F.Visible = True
                        lbl07仕入NmFrom.Visible = True
                        lbl07仕入.Enabled = True
                        txt07仕入From.Enabled = True
                        cbo07仕入_F.Enabled = True
                        lbl07仕入NmFrom.Enabled = True
                        'ToTextフラグ
                        If gudt項目Data(intCnt1).mintToTxtFlag = 1 Then
                            ' When the To side is shown here and a note is set, the note block
                            ' below hides the から label and the To combo but leaves the To text box
                            ' showing.
                            lbl07仕入から.Visible = True
                            txt07仕入To.Visible = True
                            cbo07仕入_T.Visible = True
                            lbl07仕入NmTo.Visible = True
                            lbl07仕入から.Enabled = True
                            txt07仕入To.Enabled = True
                            cbo07仕入_T.Enabled = True
                            lbl07仕入NmTo.Enabled = True
                        End If

                        'Noteフラグ
                        If gudt項目Data(intCnt1).mintNoteFlag = 1 Then
                            lbl07仕入Note.Visible = True
                            lbl07仕入Note.Enabled = True
                            lbl07仕入Note.Text = gudt項目Data(intCnt1).mstrNoteContents
                            ' With a note, this row hides the name labels, both combos and the から
                            ' label, and keeps both text boxes visible.
                            lbl07仕入NmFrom.Visible = False
                            lbl07仕入NmFrom.Enabled = False
                            ' The combos are hidden here but their Enabled stays as set above. A
                            ' control that is not visible cannot take focus, so hiding alone keeps
                            ' them out of Tab order and off the screen.
                            cbo07仕入_F.Visible = False
                            lbl07仕入から.Visible = False
                            lbl07仕入NmTo.Visible = False
                            lbl07仕入NmTo.Enabled = False
                            cbo07仕入_T.Visible = False
                        End If
                        ' The combos of this row are given no initial text here.
                        txt07仕入From.Text = CStr(gudt項目Data(intCnt1).mlngInitFrom)
                        ' The C_大分類, C_分類 and C_部門 blocks also copy each value into the matching
                        ' combo. Here only the text boxes get starting values.
                        txt07仕入To.Text = CStr(gudt項目Data(intCnt1).mlngInitTo)

                        'テキストフォーマット
                        txt07仕入From.NnsMaxByte = gudt項目Data(intCnt1).mintNnsMaxByte
                        txt07仕入To.NnsMaxByte = gudt項目Data(intCnt1).mintNnsMaxByte
                        txt07仕入From.MaxLength = gudt項目Data(intCnt1).mintNnsMaxByte
                        ' The combos get a length limit even though this block writes no text into
                        ' them, so any text they hold or receive later is capped the same way.
                        cbo07仕入_F.MaxLength = gudt項目Data(intCnt1).mintNnsMaxByte
                        txt07仕入To.MaxLength = gudt項目Data(intCnt1).mintNnsMaxByte
                        cbo07仕入_T.MaxLength = gudt項目Data(intCnt1).mintNnsMaxByte

                        'テキストにcmbとtxtのindexをセット
                        txt07仕入From.Tag = C_仕入
                        ' Both boxes carry C_仕入. The combos get no Tag in this block.
                        txt07仕入To.Tag = C_仕入

                        'Y座標制限用（一番上のYと一番下のY）
                        If intStartLine > txt07仕入From.Top Then
                            ' The top mark reads only the From box's Top. Controls of this row
                            ' placed higher are not counted.
                            intStartLine = txt07仕入From.Top
                        End If
                        If intEndLine < txt07仕入From.Top + txt07仕入From.Height Then
                            intEndLine = txt07仕入From.Top + txt07仕入From.Height
                        End If

                    End If

                ' This block shows its controls, then under a note hides both text boxes, the From
                ' combo and the labels. Initial text is still written to all four inputs
                ' afterwards.
                Case C_メーカー
                    '項目
                    If gudt項目Data(intCnt1).mintFlag = 1 Then

                        '位置をセット
                        lbl08メーカー.Left = gudt項目Data(intCnt1).mintPosX
                        ' Same offsets as the other combo rows, so moving mintPosX moves the text
                        ' boxes, combos and labels together.
                        txt08メーカーFrom.Left = gudt項目Data(intCnt1).mintPosX + C_Left_FrTx
                        cbo08メーカー_F.Left = gudt項目Data(intCnt1).mintPosX + C_Left_FrCm
                        lbl08メーカーNmFrom.Left = gudt項目Data(intCnt1).mintPosX + C_Left_FrNm
                        lbl08メーカーから.Left = gudt項目Data(intCnt1).mintPosX + C_Left_Kara
                        txt08メーカーTo.Left = gudt項目Data(intCnt1).mintPosX + C_Left_ToTx
                        cbo08メーカー_T.Left = gudt項目Data(intCnt1).mintPosX + C_Left_ToCm
                        lbl08メーカーNmTo.Left = gudt項目Data(intCnt1).mintPosX + C_Left_ToNm
                        lbl08メーカーNote.Left = gudt項目Data(intCnt1).mintPosX + C_Left_FrTx

                        lbl08メーカー.Top = gudt項目Data(intCnt1).mintPosY
                        txt08メーカーFrom.Top = gudt項目Data(intCnt1).mintPosY
                        cbo08メーカー_F.Top = gudt項目Data(intCnt1).mintPosY
                        lbl08メーカーNmFrom.Top = gudt項目Data(intCnt1).mintPosY
                        lbl08メーカーから.Top = gudt項目Data(intCnt1).mintPosY
                        txt08メーカーTo.Top = gudt項目Data(intCnt1).mintPosY
                        cbo08メーカー_T.Top = gudt項目Data(intCnt1).mintPosY
                        lbl08メーカーNmTo.Top = gudt項目Data(intCnt1).mintPosY
                        lbl08メーカーNote.Top = gudt項目Data(intCnt1).mintPosY + C_Top_Note

                        ' Same claim rule as the date row. Under a note the From box is hidden,
                        ' yet it can still be stored in mTxtBox here, because the claim runs
                        ' before the note block and does not check visibility.
                        If gudt項目Data(intCnt1).mintIndex = 1 Then
                            mTxtBox = txt08メーカーFrom
                        ElseIf gudt項目Data(intCnt1).mintIndex = 3 Then
                            If (gintIni店舗 = 99999 Or gintIni店舗 = 0) = False Then
                                mTxtBox = txt08メーカーFrom
                            End If
                        End If

                        'タブインデックス
                        txt08メーカーFrom.TabIndex = gudt項目Data(intCnt1).mintIndex
                        txt08メーカーFrom.TabStop = CBool(gudt項目Data(intCnt1).mintTabStop)
                        ' Example: mintIndex 15 gives 15 to the From box and 16 to the To box. A
                        ' hidden box keeps its TabIndex but is not reached by Tab.
                        txt08メーカーTo.TabIndex = gudt項目Data(intCnt1).mintIndex + 1
                        txt08メーカーTo.TabStop = CBool(gudt項目Data(intCnt1).mintTabStop)

                        '項目名
                        lbl08メーカー.Text = gudt項目Data(intCnt1).mstrName

                        '項目Fromから名称台帳を表示／非表示
                        lbl08メーカー.Visible = True
                        txt08メーカーFrom.Visible = True
                        cbo08メーカー_F.Visible = True
                        lbl08メーカーNmFrom.Visible = True
                        lbl08メーカー.Enabled = True
                        txt08メーカーFrom.Enabled = True
                        cbo08メーカー_F.Enabled = True
                        lbl08メーカーNmFrom.Enabled = True
                        'ToTextフラグ
                        If gudt項目Data(intCnt1).mintToTxtFlag = 1 Then
                            ' The To side is shown only with flag 1. The note block below can hide
                            ' the から label and the To text box again.
                            lbl08メーカーから.Visible = True
                            txt08メーカーTo.Visible = True
                            cbo08メーカー_T.Visible = True
                            lbl08メーカーNmTo.Visible = True
                            lbl08メーカーから.Enabled = True
                            txt08メーカーTo.Enabled = True
                            cbo08メーカー_T.Enabled = True
                            lbl08メーカーNmTo.Enabled = True
                        End If

                        'Noteフラグ
                        If gudt項目Data(intCnt1).mintNoteFlag = 1 Then
                            lbl08メーカーNote.Visible = True
                            lbl08メーカーNote.Enabled = True
                            lbl08メーカーNote.Text = gudt項目Data(intCnt1).mstrNoteContents
                            ' With a note, this row hides both text boxes, the From combo and the
                            ' labels. Enabled is cleared only on the name labels.
                            txt08メーカーFrom.Visible = False
                            cbo08メーカー_F.Visible = False
                            lbl08メーカーNmFrom.Visible = False
                            lbl08メーカーNmFrom.Enabled = False
                            lbl08メーカーから.Visible = False
                            txt08メーカーTo.Visible = False
                            lbl08メーカーNmTo.Visible = False
                            lbl08メーカーNmTo.Enabled = False
                        End If
                        ' The text goes in after the note block, so hidden inputs still carry the
                        ' stored values.
                        txt08メーカーFrom.Text = CStr(gudt項目Data(intCnt1).mlngInitFrom)
                        cbo08メーカー_F.Text = CStr(gudt項目Data(intCnt1).mlngInitFrom)
                        txt08メーカーTo.Text = CStr(gudt項目Data(intCnt1).mlngInitTo)
                        cbo08メーカー_T.Text = CStr(gudt項目Data(intCnt1).mlngInitTo)

                        'テキストフォーマット
                        txt08メーカーFrom.NnsMaxByte = gudt項目Data(intCnt1).mintNnsMaxByte
                        txt08メーカーTo.NnsMaxByte = gudt項目Data(intCnt1).mintNnsMaxByte
                        txt08メーカーFrom.MaxLength = gudt項目Data(intCnt1).mintNnsMaxByte
                        ' Both combos take the same mintNnsMaxByte as the text boxes.
                        cbo08メーカー_F.MaxLength = gudt項目Data(intCnt1).mintNnsMaxByte
                        txt08メーカーTo.MaxLength = gudt項目Data(intCnt1).mintNnsMaxByte
                        cbo08メーカー_T.MaxLength = gudt項目Data(intCnt1).mintNnsMaxByte

                        'テキストにcmbとtxtのindexをセット
                        txt08メーカーFrom.Tag = C_メーカー
                        ' Both text boxes carry C_メーカー.
                        txt08メーカーTo.Tag = C_メーカー

                        'Y座標制限用（一番上のYと一番下のY）
                        If intStartLine > txt08メーカーFrom.Top Then
                            ' Example: Top 200 with Height 22 gives a bottom of 222, which becomes
                            ' intEndLine if no earlier row reached lower.
                            intStartLine = txt08メーカーFrom.Top
                        End If
                        If intEndLine < txt08メーカーFrom.Top + txt08メーカーFrom.Height Then
                            intEndLine = txt08メーカーFrom.Top + txt08メーカーFrom.Height
                        End If

                    End If

                ' Under a note this block hides every input and label of the row except the item
                ' label and the note. It clears Enabled only on the name labels.
                Case C_クラス
                    '項目
                    If gudt項目Data(intCnt1).mintFlag = 1 Then

                        '位置をセット
                        lbl09クラス.Left = gudt項目Data(intCnt1).mintPosX
                        ' Same offsets as the other combo rows. The note label again shares the
                        ' From box's Left.
                        txt09クラスFrom.Left = gudt項目Data(intCnt1).mintPosX + C_Left_FrTx
                        cbo09クラス_F.Left = gudt項目Data(intCnt1).mintPosX + C_Left_FrCm
                        lbl09クラスNmFrom.Left = gudt項目Data(intCnt1).mintPosX + C_Left_FrNm
                        lbl09クラスから.Left = gudt項目Data(intCnt1).mintPosX + C_Left_Kara
                        txt09クラスTo.Left = gudt項目Data(intCnt1).mintPosX + C_Left_ToTx
                        cbo09クラス_T.Left = gudt項目Data(intCnt1).mintPosX + C_Left_ToCm
                        lbl09クラスNmTo.Left = gudt項目Data(intCnt1).mintPosX + C_Left_ToNm
                        lbl09クラスNote.Left = gudt項目Data(intCnt1).mintPosX + C_Left_FrTx

                        lbl09クラス.Top = gudt項目Data(intCnt1).mintPosY
                        txt09クラスFrom.Top = gudt項目Data(intCnt1).mintPosY
                        cbo09クラス_F.Top = gudt項目Data(intCnt1).mintPosY
                        lbl09クラスNmFrom.Top = gudt項目Data(intCnt1).mintPosY
                        lbl09クラスから.Top = gudt項目Data(intCnt1).mintPosY
                        txt09クラスTo.Top = gudt項目Data(intCnt1).mintPosY
                        cbo09クラス_T.Top = gudt項目Data(intCnt1).mintPosY
                        lbl09クラスNmTo.Top = gudt項目Data(intCnt1).mintPosY
                        lbl09クラスNote.Top = gudt項目Data(intCnt1).mintPosY + C_Top_Note

                        ' Same claim rule as the date row. Because the loop visits C_クラス later
                        ' than the combo rows before it, a claim here replaces theirs when both
                        ' qualify.
                        If gudt項目Data(intCnt1).mintIndex = 1 Then
                            mTxtBox = txt09クラスFrom
                        ElseIf gudt項目Data(intCnt1).mintIndex = 3 Then
                            If (gintIni店舗 = 99999 Or gintIni店舗 = 0) = False Then
                                mTxtBox = txt09クラスFrom
                            End If
                        End If

                        'タブインデックス
                        txt09クラスFrom.TabIndex = gudt項目Data(intCnt1).mintIndex
                        txt09クラスFrom.TabStop = CBool(gudt項目Data(intCnt1).mintTabStop)
                        ' Example: mintIndex 17 gives 17 to the From box and 18 to the To box.
                        txt09クラスTo.TabIndex = gudt項目Data(intCnt1).mintIndex + 1
                        txt09クラスTo.TabStop = CBool(gudt項目Data(intCnt1).mintTabStop)

                        '項目名
                        lbl09クラス.Text = gudt項目Data(intCnt1).mstrName

                        '項目Fromから名称台帳を表示／非表示
                        lbl09クラス.Visible = True
                        txt09クラスFrom.Visible = True
                        cbo09クラス_F.Visible = True
                        lbl09クラスNmFrom.Visible = True
                        lbl09クラス.Enabled = True
                        txt09クラスFrom.Enabled = True
                        cbo09クラス_F.Enabled = True
                        lbl09クラスNmFrom.Enabled = True
                        'ToTextフラグ
                        If gudt項目Data(intCnt1).mintToTxtFlag = 1 Then
                            ' These To-side controls are shown with flag 1, then hidden again by
                            ' the note block when mintNoteFlag is 1.
                            lbl09クラスから.Visible = True
                            txt09クラスTo.Visible = True
                            cbo09クラス_T.Visible = True
                            lbl09クラスNmTo.Visible = True
                            lbl09クラスから.Enabled = True
                            txt09クラスTo.Enabled = True
                            cbo09クラス_T.Enabled = True
                            lbl09クラスNmTo.Enabled = True
                        End If

                        'Noteフラグ
                        If gudt項目Data(intCnt1).mintNoteFlag = 1 Then
                            ' With a note, this row hides both text boxes, both combos and the
                            ' labels, but clears Enabled only on the name labels.
                            lbl09クラスNote.Visible = True
                            lbl09クラスNote.Enabled = True
                            lbl09クラスNote.Text = gudt項目Data(intCnt1).mstrNoteContents
                            txt09クラスFrom.Visible = False
                            cbo09クラス_F.Visible = False
                            lbl09クラスNmFrom.Visible = False
                            lbl09クラスNmFrom.Enabled = False
                            lbl09クラスから.Visible = False
                            txt09クラスTo.Visible = False
                            cbo09クラス_T.Visible = False
                            lbl09クラスNmTo.Visible = False
                            lbl09クラスNmTo.Enabled = False
                        End If
                        ' Each combo mirrors its text box, From with mlngInitFrom and To with
                        ' mlngInitTo, even when the note block has hidden all four.
                        txt09クラスFrom.Text = CStr(gudt項目Data(intCnt1).mlngInitFrom)
                        cbo09クラス_F.Text = CStr(gudt項目Data(intCnt1).mlngInitFrom)
                        txt09クラスTo.Text = CStr(gudt項目Data(intCnt1).mlngInitTo)
                        cbo09クラス_T.Text = CStr(gudt項目Data(intCnt1).mlngInitTo)

                        'テキストフォーマット
                        txt09クラスFrom.NnsMaxByte = gudt項目Data(intCnt1).mintNnsMaxByte
                        txt09クラスTo.NnsMaxByte = gudt項目Data(intCnt1).mintNnsMaxByte
                        txt09クラスFrom.MaxLength = gudt項目Data(intCnt1).mintNnsMaxByte
                        ' The combos get the same cap as their text boxes.
                        cbo09クラス_F.MaxLength = gudt項目Data(intCnt1).mintNnsMaxByte
                        txt09クラスTo.MaxLength = gudt項目Data(intCnt1).mintNnsMaxByte
                        cbo09クラス_T.MaxLength = gudt項目Data(intCnt1).mintNnsMaxByte

                        'テキストにcmbとtxtのindexをセット
                        txt09クラスFrom.Tag = C_クラス
                        ' Both boxes carry C_クラス, the index this block reads.
                        txt09クラスTo.Tag = C_クラス

                        'Y座標制限用（一番上のYと一番下のY）
                        If intStartLine > txt09クラスFrom.Top Then
                            ' Only the From box counts, so a note at Top + C_Top_Note below it
                            ' does not extend the header.
                            intStartLine = txt09クラスFrom.Top
                        End If
                        If intEndLine < txt09クラスFrom.Top + txt09クラスFrom.Height Then
                            intEndLine = txt09クラスFrom.Top + txt09クラスFrom.Height
                        End If

                    End If

                ' From row 10 on, rows have no combos: only the label, text boxes, name labels, から
                ' label and note.
                Case C_商品
                    '項目
                    If gudt項目Data(intCnt1).mintFlag = 1 Then

                        '位置をセット
                        lbl10商品.Left = gudt項目Data(intCnt1).mintPosX
                        ' Rows without combos place only the item label, the two text boxes, the
                        ' name labels, から and the note, using the same offsets as the combo rows.
                        txt10商品From.Left = gudt項目Data(intCnt1).mintPosX + C_Left_FrTx
                        lbl10商品NmFrom.Left = gudt項目Data(intCnt1).mintPosX + C_Left_FrNm
                        lbl10商品から.Left = gudt項目Data(intCnt1).mintPosX + C_Left_Kara
                        txt10商品To.Left = gudt項目Data(intCnt1).mintPosX + C_Left_ToTx
                        lbl10商品NmTo.Left = gudt項目Data(intCnt1).mintPosX + C_Left_ToNm
                        lbl10商品Note.Left = gudt項目Data(intCnt1).mintPosX + C_Left_FrTx

                        lbl10商品.Top = gudt項目Data(intCnt1).mintPosY
                        txt10商品From.Top = gudt項目Data(intCnt1).mintPosY
                        lbl10商品NmFrom.Top = gudt項目Data(intCnt1).mintPosY
                        lbl10商品から.Top = gudt項目Data(intCnt1).mintPosY
                        txt10商品To.Top = gudt項目Data(intCnt1).mintPosY
                        lbl10商品NmTo.Top = gudt項目Data(intCnt1).mintPosY
                        lbl10商品Note.Top = gudt項目Data(intCnt1).mintPosY + C_Top_Note

                        ' Same claim rule as the date row: index 1 always claims, and index 3
                        ' claims only when gintIni店舗 is neither 0 nor 99999.
                        If gudt項目Data(intCnt1).mintIndex = 1 Then
                            mTxtBox = txt10商品From
                        ElseIf gudt項目Data(intCnt1).mintIndex = 3 Then
                            If (gintIni店舗 = 99999 Or gintIni店舗 = 0) = False Then
                                mTxtBox = txt10商品From
                            End If
                        End If

                        'タブインデックス
                        txt10商品From.TabIndex = gudt項目Data(intCnt1).mintIndex
                        txt10商品From.TabStop = CBool(gudt項目Data(intCnt1).mintTabStop)
                        ' Example: mintIndex 19 gives 19 to the From box and 20 to the To box.
                        txt10商品To.TabIndex = gudt項目Data(intCnt1).mintIndex + 1
                        txt10商品To.TabStop = CBool(gudt項目Data(intCnt1).mintTabStop)

                        '項目名
                        lbl10商品.Text = gudt項目Data(intCnt1).mstrName

                        '項目Fromから名称台帳を表示／非表示
                        lbl10商品.Visible = True
                        ' The From name label is shown here and then hidden again by the note
                        ' block when mintNoteFlag is 1.
                        lbl10商品NmFrom.Visible = True
                        txt10商品From.Visible = True
                        lbl10商品.Enabled = True
                        lbl10商品NmFrom.Enabled = True
                        txt10商品From.Enabled = True
                        'ToTextフラグ
                        If gudt項目Data(intCnt1).mintToTxtFlag = 1 Then
                            ' The To name label, から and To box appear only with mintToTxtFlag 1.
                            lbl10商品NmTo.Visible = True
                            lbl10商品から.Visible = True
                            txt10商品To.Visible = True
                            lbl10商品NmTo.Enabled = True
                            lbl10商品から.Enabled = True
                            txt10商品To.Enabled = True
                        End If

                        'Noteフラグ
                        If gudt項目Data(intCnt1).mintNoteFlag = 1 Then
                            ' With a note, this row hides and disables only its name labels. Both
                            ' text boxes stay as inputs, and the note sits below the From box.
                            lbl10商品Note.Visible = True
                            lbl10商品Note.Enabled = True
                            lbl10商品Note.Text = gudt項目Data(intCnt1).mstrNoteContents
                            lbl10商品NmFrom.Visible = False
                            lbl10商品NmFrom.Enabled = False
                            lbl10商品NmTo.Visible = False
                            lbl10商品NmTo.Enabled = False
                        End If

                        ' Both boxes get their stored starting values, the To box even when
                        ' mintToTxtFlag leaves it hidden.
                        txt10商品From.Text = CStr(gudt項目Data(intCnt1).mlngInitFrom)
                        txt10商品To.Text = CStr(gudt項目Data(intCnt1).mlngInitTo)

                        'テキストフォーマット
                        txt10商品From.NnsMaxByte = gudt項目Data(intCnt1).mintNnsMaxByte
                        txt10商品To.NnsMaxByte = gudt項目Data(intCnt1).mintNnsMaxByte
                        ' The same mintNnsMaxByte caps both boxes.
                        txt10商品From.MaxLength = gudt項目Data(intCnt1).mintNnsMaxByte
                        txt10商品To.MaxLength = gudt項目Data(intCnt1).mintNnsMaxByte

                        'テキストにcmbとtxtのindexをセット
                        txt10商品From.Tag = C_商品
                        ' Both boxes carry C_商品.
                        txt10商品To.Tag = C_商品

                        'Y座標制限用（一番上のYと一番下のY）
                        If intStartLine > txt10商品From.Top Then
                            ' Example: a From box at Top 100 lowers the top mark only if no
                            ' earlier row had a Top below 100.
                            intStartLine = txt10商品From.Top
                        End If
                        If intEndLine < txt10商品From.Top + txt10商品From.Height Then
                            intEndLine = txt10商品From.Top + txt10商品From.Height
                        End If

                    End If

                ' From here on the blocks place the inputs first and the name and note labels
                ' after. Only the statement order differs from the date row; the positions use the
                ' same offsets.
                Case C_担当
                    '項目
                    If gudt項目Data(intCnt1).mintFlag = 1 Then

                        '位置をセット
                        lbl11担当.Left = gudt項目Data(intCnt1).mintPosX
                        ' The From box, から and To box are placed first; the name labels and note
                        ' follow below with the same mintPosX.
                        txt11担当From.Left = gudt項目Data(intCnt1).mintPosX + C_Left_FrTx
                        lbl11担当から.Left = gudt項目Data(intCnt1).mintPosX + C_Left_Kara
                        txt11担当To.Left = gudt項目Data(intCnt1).mintPosX + C_Left_ToTx

                        lbl11担当.Top = gudt項目Data(intCnt1).mintPosY
                        txt11担当From.Top = gudt項目Data(intCnt1).mintPosY
                        lbl11担当から.Top = gudt項目Data(intCnt1).mintPosY
                        txt11担当To.Top = gudt項目Data(intCnt1).mintPosY

                        ' The name labels use C_Left_FrNm and C_Left_ToNm, so they sit after their
                        ' text boxes when those offsets are larger.
                        lbl11担当NmFrom.Left = gudt項目Data(intCnt1).mintPosX + C_Left_FrNm
                        lbl11担当NmTo.Left = gudt項目Data(intCnt1).mintPosX + C_Left_ToNm
                        lbl11担当Note.Left = gudt項目Data(intCnt1).mintPosX + C_Left_FrTx

                        ' The name labels share the row's mintPosY, and the note label is the only
                        ' control of the row placed lower.
                        lbl11担当NmFrom.Top = gudt項目Data(intCnt1).mintPosY
                        lbl11担当NmTo.Top = gudt項目Data(intCnt1).mintPosY
                        lbl11担当Note.Top = gudt項目Data(intCnt1).mintPosY + C_Top_Note

                        ' Same claim rule as the date row. The store row alone follows a different
                        ' rule.
                        If gudt項目Data(intCnt1).mintIndex = 1 Then
                            mTxtBox = txt11担当From
                        ElseIf gudt項目Data(intCnt1).mintIndex = 3 Then
                            If (gintIni店舗 = 99999 Or gintIni店舗 = 0) = False Then
                                mTxtBox = txt11担当From
                            End If
                        End If

                        'タブインデックス
                        txt11担当From.TabIndex = gudt項目Data(intCnt1).mintIndex
                        txt11担当From.TabStop = CBool(gudt項目Data(intCnt1).mintTabStop)
                        ' Example: mintIndex 21 gives 21 to the From box and 22 to the To box.
                        txt11担当To.TabIndex = gudt項目Data(intCnt1).mintIndex + 1
                        txt11担当To.TabStop = CBool(gudt項目Data(intCnt1).mintTabStop)

                        '項目名
                        lbl11担当.Text = gudt項目Data(intCnt1).mstrName

                        '項目Fromから名称台帳を表示／非表示
                        lbl11担当.Visible = True
                        ' The item label, From name label and From box are shown and enabled
                        ' whatever the ToText and Note flags hold.
                        lbl11担当NmFrom.Visible = True
                        txt11担当From.Visible = True
                        lbl11担当.Enabled = True
                        lbl11担当NmFrom.Enabled = True
                        txt11担当From.Enabled = True
                        'ToTextフラグ
                        If gudt項目Data(intCnt1).mintToTxtFlag = 1 Then
                            ' The To side appears only with flag 1. The note block below leaves
                            ' the To box and から untouched.
                            lbl11担当NmTo.Visible = True
                            lbl11担当から.Visible = True
                            txt11担当To.Visible = True
                            lbl11担当NmTo.Enabled = True
                            lbl11担当から.Enabled = True
                            txt11担当To.Enabled = True
                        End If

                        'Noteフラグ
                        If gudt項目Data(intCnt1).mintNoteFlag = 1 Then
                            lbl11担当Note.Visible = True
                            lbl11担当Note.Enabled = True
                            lbl11担当Note.Text = gudt項目Data(intCnt1).mstrNoteContents
                            ' With a note, the name labels are hidden and disabled, and the text
                            ' boxes stay as inputs.
                            lbl11担当NmFrom.Visible = False
                            lbl11担当NmFrom.Enabled = False
                            lbl11担当NmTo.Visible = False
                            lbl11担当NmTo.Enabled = False
                        End If

                        ' Starting values go into both boxes after the show and note blocks.
                        txt11担当From.Text = CStr(gudt項目Data(intCnt1).mlngInitFrom)
                        txt11担当To.Text = CStr(gudt項目Data(intCnt1).mlngInitTo)

                        'テキストフォーマット
                        txt11担当From.NnsMaxByte = gudt項目Data(intCnt1).mintNnsMaxByte
                        txt11担当To.NnsMaxByte = gudt項目Data(intCnt1).mintNnsMaxByte
                        ' The same limit applies to both boxes.
                        txt11担当From.MaxLength = gudt項目Data(intCnt1).mintNnsMaxByte
                        txt11担当To.MaxLength = gudt項目Data(intCnt1).mintNnsMaxByte

                        'テキストにcmbとtxtのindexをセット
                        txt11担当From.Tag = C_担当
                        ' Both boxes carry C_担当.
                        txt11担当To.Tag = C_担当

                        'Y座標制限用（一番上のYと一番下のY）
                        If intStartLine > txt11担当From.Top Then
                            ' The marks use the From box's current Height, which this method does
                            ' not change for this row.
                            intStartLine = txt11担当From.Top
                        End If
                        If intEndLine < txt11担当From.Top + txt11担当From.Height Then
                            intEndLine = txt11担当From.Top + txt11担当From.Height
                        End If

                    End If

                ' Same steps as the C_担当 block. Under a note only the name labels are hidden, and
                ' both boxes get starting values.
                Case C_顧客
                    '項目
                    If gudt項目Data(intCnt1).mintFlag = 1 Then

                        '位置をセット
                        lbl12顧客.Left = gudt項目Data(intCnt1).mintPosX
                        txt12顧客From.Left = gudt項目Data(intCnt1).mintPosX + C_Left_FrTx
                        lbl12顧客から.Left = gudt項目Data(intCnt1).mintPosX + C_Left_Kara
                        txt12顧客To.Left = gudt項目Data(intCnt1).mintPosX + C_Left_ToTx

                        ' The item label and both boxes share mintPosY. The name labels take the
                        ' same Top a few lines below.
                        lbl12顧客.Top = gudt項目Data(intCnt1).mintPosY
                        txt12顧客From.Top = gudt項目Data(intCnt1).mintPosY
                        lbl12顧客から.Top = gudt項目Data(intCnt1).mintPosY
                        txt12顧客To.Top = gudt項目Data(intCnt1).mintPosY

                        lbl12顧客NmFrom.Left = gudt項目Data(intCnt1).mintPosX + C_Left_FrNm
                        lbl12顧客NmTo.Left = gudt項目Data(intCnt1).mintPosX + C_Left_ToNm
                        lbl12顧客Note.Left = gudt項目Data(intCnt1).mintPosX + C_Left_FrTx

                        lbl12顧客NmFrom.Top = gudt項目Data(intCnt1).mintPosY
                        lbl12顧客NmTo.Top = gudt項目Data(intCnt1).mintPosY
                        lbl12顧客Note.Top = gudt項目Data(intCnt1).mintPosY + C_Top_Note

                        ' Same claim rule as the date row. Index 1 claims even when a store row
                        ' elsewhere is disabled.
                        If gudt項目Data(intCnt1).mintIndex = 1 Then
                            mTxtBox = txt12顧客From
                        ElseIf gudt項目Data(intCnt1).mintIndex = 3 Then
                            If (gintIni店舗 = 99999 Or gintIni店舗 = 0) = False Then
                                mTxtBox = txt12顧客From
                            End If
                        End If

                        'タブインデックス
                        txt12顧客From.TabIndex = gudt項目Data(intCnt1).mintIndex
                        txt12顧客From.TabStop = CBool(gudt項目Data(intCnt1).mintTabStop)
                        ' Example: mintIndex 23 gives 23 to the From box and 24 to the To box.
                        txt12顧客To.TabIndex = gudt項目Data(intCnt1).mintIndex + 1
                        txt12顧客To.TabStop = CBool(gudt項目Data(intCnt1).mintTabStop)

                        '項目名
                        lbl12顧客.Text = gudt項目Data(intCnt1).mstrName

                        '項目Fromから名称台帳を表示／非表示
                        lbl12顧客.Visible = True
                        lbl12顧客NmFrom.Visible = True
                        txt12顧客From.Visible = True
                        lbl12顧客.Enabled = True
                        lbl12顧客NmFrom.Enabled = True
                        txt12顧客From.Enabled = True
                        'ToTextフラグ
                        If gudt項目Data(intCnt1).mintToTxtFlag = 1 Then
                            ' Flag 1 shows the To name label, から and To box together.
                            lbl12顧客NmTo.Visible = True
                            lbl12顧客から.Visible = True
                            txt12顧客To.Visible = True
                            lbl12顧客NmTo.Enabled = True
                            lbl12顧客から.Enabled = True
                            txt12顧客To.Enabled = True
                        End If

                        'Noteフラグ
                        If gudt項目Data(intCnt1).mintNoteFlag = 1 Then
                            lbl12顧客Note.Visible = True
                            lbl12顧客Note.Enabled = True
                            lbl12顧客Note.Text = gudt項目Data(intCnt1).mstrNoteContents
                            ' Under a note the name labels are hidden and disabled. Both text
                            ' boxes stay visible and enabled.
                            lbl12顧客NmFrom.Visible = False
                            lbl12顧客NmFrom.Enabled = False
                            lbl12顧客NmTo.Visible = False
                            lbl12顧客NmTo.Enabled = False
                        End If

                        ' The starting values are written whether or not a note is set.
                        txt12顧客From.Text = CStr(gudt項目Data(intCnt1).mlngInitFrom)
                        txt12顧客To.Text = CStr(gudt項目Data(intCnt1).mlngInitTo)

                        'テキストフォーマット
                        txt12顧客From.NnsMaxByte = gudt項目Data(intCnt1).mintNnsMaxByte
                        txt12顧客To.NnsMaxByte = gudt項目Data(intCnt1).mintNnsMaxByte
                        txt12顧客From.MaxLength = gudt項目Data(intCnt1).mintNnsMaxByte
                        txt12顧客To.MaxLength = gudt項目Data(intCnt1).mintNnsMaxByte

                        'テキストにcmbとtxtのindexをセット
                        txt12顧客From.Tag = C_顧客
                        ' Both boxes carry C_顧客.
                        txt12顧客To.Tag = C_顧客

                        'Y座標制限用（一番上のYと一番下のY）
                        If intStartLine > txt12顧客From.Top Then
                            ' Example: Top 60 lowers intStartLine to 60 when every earlier counted
                            ' control sat lower.
                            intStartLine = txt12顧客From.Top
                        End If
                        If intEndLine < txt12顧客From.Top + txt12顧客From.Height Then
                            intEndLine = txt12顧客From.Top + txt12顧客From.Height
                        End If

                    End If

                ' Same steps as the C_担当 block, with the C_客層 controls and Tag.
                Case C_客層
                    '項目
                    If gudt項目Data(intCnt1).mintFlag = 1 Then

                        '位置をセット
                        lbl13客層.Left = gudt項目Data(intCnt1).mintPosX
                        txt13客層From.Left = gudt項目Data(intCnt1).mintPosX + C_Left_FrTx
                        lbl13客層から.Left = gudt項目Data(intCnt1).mintPosX + C_Left_Kara
                        txt13客層To.Left = gudt項目Data(intCnt1).mintPosX + C_Left_ToTx

                        lbl13客層.Top = gudt項目Data(intCnt1).mintPosY
                        txt13客層From.Top = gudt項目Data(intCnt1).mintPosY
                        lbl13客層から.Top = gudt項目Data(intCnt1).mintPosY
                        txt13客層To.Top = gudt項目Data(intCnt1).mintPosY

                        lbl13客層NmFrom.Left = gudt項目Data(intCnt1).mintPosX + C_Left_FrNm
                        lbl13客層NmTo.Left = gudt項目Data(intCnt1).mintPosX + C_Left_ToNm
                        lbl13客層Note.Left = gudt項目Data(intCnt1).mintPosX + C_Left_FrTx

                        lbl13客層NmFrom.Top = gudt項目Data(intCnt1).mintPosY
                        lbl13客層NmTo.Top = gudt項目Data(intCnt1).mintPosY
                        lbl13客層Note.Top = gudt項目Data(intCnt1).mintPosY + C_Top_Note

                        ' Same claim rule as the date row.
                        If gudt項目Data(intCnt1).mintIndex = 1 Then
                            mTxtBox = txt13客層From
                        ElseIf gudt項目Data(intCnt1).mintIndex = 3 Then
                            If (gintIni店舗 = 99999 Or gintIni店舗 = 0) = False Then
                                mTxtBox = txt13客層From
                            End If
                        End If

                        'タブインデックス
                        txt13客層From.TabIndex = gudt項目Data(intCnt1).mintIndex
                        txt13客層From.TabStop = CBool(gudt項目Data(intCnt1).mintTabStop)
                        ' Example: mintIndex 25 gives 25 to the From box and 26 to the To box.
                        txt13客層To.TabIndex = gudt項目Data(intCnt1).mintIndex + 1
                        txt13客層To.TabStop = CBool(gudt項目Data(intCnt1).mintTabStop)

                        '項目名
                        lbl13客層.Text = gudt項目Data(intCnt1).mstrName

                        '項目Fromから名称台帳を表示／非表示
                        lbl13客層.Visible = True
                        lbl13客層NmFrom.Visible = True
                        txt13客層From.Visible = True
                        lbl13客層.Enabled = True
                        lbl13客層NmFrom.Enabled = True
                        txt13客層From.Enabled = True
                        'ToTextフラグ
                        If gudt項目Data(intCnt1).mintToTxtFlag = 1 Then
                            ' The To side is shown and enabled only with mintToTxtFlag 1.
                            lbl13客層NmTo.Visible = True
                            lbl13客層から.Visible = True
                            txt13客層To.Visible = True
                            lbl13客層NmTo.Enabled = True
                            lbl13客層から.Enabled = True
                            txt13客層To.Enabled = True
                        End If

                        'Noteフラグ
                        If gudt項目Data(intCnt1).mintNoteFlag = 1 Then
                            lbl13客層Note.Visible = True
                            lbl13客層Note.Enabled = True
                            lbl13客層Note.Text = gudt項目Data(intCnt1).mstrNoteContents
                            ' With a note, the note label takes the place the name labels would
                            ' use for showing names. The name labels are hidden and disabled.
                            lbl13客層NmFrom.Visible = False
                            lbl13客層NmFrom.Enabled = False
                            lbl13客層NmTo.Visible = False
                            lbl13客層NmTo.Enabled = False
                        End If

                        ' Both boxes are filled from the stored starting values.
                        txt13客層From.Text = CStr(gudt項目Data(intCnt1).mlngInitFrom)
                        txt13客層To.Text = CStr(gudt項目Data(intCnt1).mlngInitTo)

                        'テキストフォーマット
                        txt13客層From.NnsMaxByte = gudt項目Data(intCnt1).mintNnsMaxByte
                        txt13客層To.NnsMaxByte = gudt項目Data(intCnt1).mintNnsMaxByte
                        txt13客層From.MaxLength = gudt項目Data(intCnt1).mintNnsMaxByte
                        txt13客層To.MaxLength = gudt項目Data(intCnt1).mintNnsMaxByte

                        'テキストにcmbとtxtのindexをセット
                        txt13客層From.Tag = C_客層
                        ' Both boxes carry C_客層.
                        txt13客層To.Tag = C_客層

                        'Y座標制限用（一番上のYと一番下のY）
                        If intStartLine > txt13客層From.Top Then
                            intStartLine = txt13客層From.Top
                        End If
                        If intEndLine < txt13客層From.Top + txt13客層From.Height Then
                            ' Example: Top 250 with Height 22 sets intEndLine to 272 when no
                            ' earlier control reached lower.
                            intEndLine = txt13客層From.Top + txt13客層From.Height
                        End If

                    End If

                ' Same steps as the C_担当 block, with the C_酒級 controls and Tag.
                Case C_酒級
                    '項目
                    If gudt項目Data(intCnt1).mintFlag = 1 Then

                        '位置をセット
                        lbl14酒級.Left = gudt項目Data(intCnt1).mintPosX
                        txt14酒級From.Left = gudt項目Data(intCnt1).mintPosX + C_Left_FrTx
                        lbl14酒級から.Left = gudt項目Data(intCnt1).mintPosX + C_Left_Kara
                        txt14酒級To.Left = gudt項目Data(intCnt1).mintPosX + C_Left_ToTx

                        lbl14酒級.Top = gudt項目Data(intCnt1).mintPosY
                        txt14酒級From.Top = gudt項目Data(intCnt1).mintPosY
                        lbl14酒級から.Top = gudt項目Data(intCnt1).mintPosY
                        txt14酒級To.Top = gudt項目Data(intCnt1).mintPosY

                        lbl14酒級NmFrom.Left = gudt項目Data(intCnt1).mintPosX + C_Left_FrNm
                        lbl14酒級NmTo.Left = gudt項目Data(intCnt1).mintPosX + C_Left_ToNm
                        lbl14酒級Note.Left = gudt項目Data(intCnt1).mintPosX + C_Left_FrTx

                        lbl14酒級NmFrom.Top = gudt項目Data(intCnt1).mintPosY
                        lbl14酒級NmTo.Top = gudt項目Data(intCnt1).mintPosY
                        lbl14酒級Note.Top = gudt項目Data(intCnt1).mintPosY + C_Top_Note

                        ' Same claim rule as the date row.
                        If gudt項目Data(intCnt1).mintIndex = 1 Then
                            mTxtBox = txt14酒級From
                        ElseIf gudt項目Data(intCnt1).mintIndex = 3 Then
                            If (gintIni店舗 = 99999 Or gintIni店舗 = 0) = False Then
                                mTxtBox = txt14酒級From
                            End If
                        End If

                        'タブインデックス
                        txt14酒級From.TabIndex = gudt項目Data(intCnt1).mintIndex
                        txt14酒級From.TabStop = CBool(gudt項目Data(intCnt1).mintTabStop)
                        ' Example: mintIndex 27 gives 27 to the From box and 28 to the To box.
                        txt14酒級To.TabIndex = gudt項目Data(intCnt1).mintIndex + 1
                        txt14酒級To.TabStop = CBool(gudt項目Data(intCnt1).mintTabStop)

                        '項目名
                        lbl14酒級.Text = gudt項目Data(intCnt1).mstrName

                        '項目Fromから名称台帳を表示／非表示
                        lbl14酒級.Visible = True
                        lbl14酒級NmFrom.Visible = True
                        txt14酒級From.Visible = True
                        lbl14酒級.Enabled = True
                        lbl14酒級NmFrom.Enabled = True
                        txt14酒級From.Enabled = True
                        'ToTextフラグ
                        If gudt項目Data(intCnt1).mintToTxtFlag = 1 Then
                            ' The To side appears only with flag 1.
                            lbl14酒級NmTo.Visible = True
                            lbl14酒級から.Visible = True
                            txt14酒級To.Visible = True
                            lbl14酒級NmTo.Enabled = True
                            lbl14酒級から.Enabled = True
                            txt14酒級To.Enabled = True
                        End If

                        'Noteフラグ
                        If gudt項目Data(intCnt1).mintNoteFlag = 1 Then
                            lbl14酒級Note.Visible = True
                            lbl14酒級Note.Enabled = True
                            lbl14酒級Note.Text = gudt項目Data(intCnt1).mstrNoteContents
                            ' Under a note, the name labels are hidden and disabled while both
                            ' boxes stay in use.
                            lbl14酒級NmFrom.Visible = False
                            lbl14酒級NmFrom.Enabled = False
                            lbl14酒級NmTo.Visible = False
                            lbl14酒級NmTo.Enabled = False
                        End If

                        ' Starting values go into both boxes.
                        txt14酒級From.Text = CStr(gudt項目Data(intCnt1).mlngInitFrom)
                        txt14酒級To.Text = CStr(gudt項目Data(intCnt1).mlngInitTo)

                        'テキストフォーマット
                        txt14酒級From.NnsMaxByte = gudt項目Data(intCnt1).mintNnsMaxByte
                        txt14酒級To.NnsMaxByte = gudt項目Data(intCnt1).mintNnsMaxByte
                        txt14酒級From.MaxLength = gudt項目Data(intCnt1).mintNnsMaxByte
                        txt14酒級To.MaxLength = gudt項目Data(intCnt1).mintNnsMaxByte

                        'テキストにcmbとtxtのindexをセット
                        txt14酒級From.Tag = C_酒級
                        ' Both boxes carry C_酒級.
                        txt14酒級To.Tag = C_酒級

                        'Y座標制限用（一番上のYと一番下のY）
                        If intStartLine > txt14酒級From.Top Then
                            ' The top mark only ever decreases, so this row moves it only if it
                            ' sits higher than every row counted so far.
                            intStartLine = txt14酒級From.Top
                        End If
                        If intEndLine < txt14酒級From.Top + txt14酒級From.Height Then
                            intEndLine = txt14酒級From.Top + txt14酒級From.Height
                        End If

                    End If

                ' Same steps as the C_担当 block, with the C_レジ番号 controls and Tag.
                Case C_レジ番号
                    '項目
                    If gudt項目Data(intCnt1).mintFlag = 1 Then

                        '位置をセット
                        lbl15レジ番号.Left = gudt項目Data(intCnt1).mintPosX
                        txt15レジ番号From.Left = gudt項目Data(intCnt1).mintPosX + C_Left_FrTx
                        lbl15レジ番号から.Left = gudt項目Data(intCnt1).mintPosX + C_Left_Kara
                        txt15レジ番号To.Left = gudt項目Data(intCnt1).mintPosX + C_Left_ToTx

                        lbl15レジ番号.Top = gudt項目Data(intCnt1).mintPosY
                        txt15レジ番号From.Top = gudt項目Data(intCnt1).mintPosY
                        lbl15レジ番号から.Top = gudt項目Data(intCnt1).mintPosY
                        txt15レジ番号To.Top = gudt項目Data(intCnt1).mintPosY

                        lbl15レジ番号NmFrom.Left = gudt項目Data(intCnt1).mintPosX + C_Left_FrNm
                        lbl15レジ番号NmTo.Left = gudt項目Data(intCnt1).mintPosX + C_Left_ToNm
                        lbl15レジ番号Note.Left = gudt項目Data(intCnt1).mintPosX + C_Left_FrTx

                        lbl15レジ番号NmFrom.Top = gudt項目Data(intCnt1).mintPosY
                        lbl15レジ番号NmTo.Top = gudt項目Data(intCnt1).mintPosY
                        lbl15レジ番号Note.Top = gudt項目Data(intCnt1).mintPosY + C_Top_Note

                        ' Same claim rule as the date row.
                        If gudt項目Data(intCnt1).mintIndex = 1 Then
                            mTxtBox = txt15レジ番号From
                        ElseIf gudt項目Data(intCnt1).mintIndex = 3 Then
                            If (gintIni店舗 = 99999 Or gintIni店舗 = 0) = False Then
                                mTxtBox = txt15レジ番号From
                            End If
                        End If

                        'タブインデックス
                        txt15レジ番号From.TabIndex = gudt項目Data(intCnt1).mintIndex
                        txt15レジ番号From.TabStop = CBool(gudt項目Data(intCnt1).mintTabStop)
                        ' Example: mintIndex 29 gives 29 to the From box and 30 to the To box.
                        txt15レジ番号To.TabIndex = gudt項目Data(intCnt1).mintIndex + 1
                        txt15レジ番号To.TabStop = CBool(gudt項目Data(intCnt1).mintTabStop)

                        '項目名
                        lbl15レジ番号.Text = gudt項目Data(intCnt1).mstrName

                        '項目Fromから名称台帳を表示／非表示
                        lbl15レジ番号.Visible = True
                        lbl15レジ番号NmFrom.Visible = True
                        txt15レジ番号From.Visible = True
                        lbl15レジ番号.Enabled = True
                        lbl15レジ番号NmFrom.Enabled = True
                        txt15レジ番号From.Enabled = True
                        'ToTextフラグ
                        If gudt項目Data(intCnt1).mintToTxtFlag = 1 Then
                            ' The To side is shown and enabled only with flag 1.
                            lbl15レジ番号NmTo.Visible = True
                            lbl15レジ番号から.Visible = True
                            txt15レジ番号To.Visible = True
                            lbl15レジ番号NmTo.Enabled = True
                            lbl15レジ番号から.Enabled = True
                            txt15レジ番号To.Enabled = True
                        End If

                        'Noteフラグ
                        If gudt項目Data(intCnt1).mintNoteFlag = 1 Then
                            lbl15レジ番号Note.Visible = True
                            lbl15レジ番号Note.Enabled = True

                            lbl15レジ番号Note.Text = gudt項目Data(intCnt1).mstrNoteContents

                            ' With a note, the name labels are hidden and disabled, and the boxes
                            ' remain as inputs.
                            lbl15レジ番号NmFrom.Visible = False
                            lbl15レジ番号NmFrom.Enabled = False
                            lbl15レジ番号NmTo.Visible = False
                            lbl15レジ番号NmTo.Enabled = False
                        End If

                        ' Starting values go into both boxes.
                        txt15レジ番号From.Text = CStr(gudt項目Data(intCnt1).mlngInitFrom)
                        txt15レジ番号To.Text = CStr(gudt項目Data(intCnt1).mlngInitTo)

                        'テキストフォーマット
                        txt15レジ番号From.NnsMaxByte = gudt項目Data(intCnt1).mintNnsMaxByte
                        txt15レジ番号To.NnsMaxByte = gudt項目Data(intCnt1).mintNnsMaxByte
                        txt15レジ番号From.MaxLength = gudt項目Data(intCnt1).mintNnsMaxByte
                        txt15レジ番号To.MaxLength = gudt項目Data(intCnt1).mintNnsMaxByte

                        'テキストにcmbとtxtのindexをセット
                        txt15レジ番号From.Tag = C_レジ番号
                        ' Both boxes carry C_レジ番号.
                        txt15レジ番号To.Tag = C_レジ番号

                        'Y座標制限用（一番上のYと一番下のY）
                        If intStartLine > txt15レジ番号From.Top Then
                            intStartLine = txt15レジ番号From.Top
                        End If
                        If intEndLine < txt15レジ番号From.Top + txt15レジ番号From.Height Then
                            ' The bottom mark only ever increases, so only a row reaching lower
                            ' than all before it changes it.
                            intEndLine = txt15レジ番号From.Top + txt15レジ番号From.Height
                        End If

                    End If

                ' This block places its controls in the same order as the date row: all Lefts
                ' first, then all Tops. The result is the same as the C_担当 ordering.
                Case C_棚番号
                    '項目
                    If gudt項目Data(intCnt1).mintFlag = 1 Then

                        '位置をセット
                        lbl16棚番号.Left = gudt項目Data(intCnt1).mintPosX
                        txt16棚番号From.Left = gudt項目Data(intCnt1).mintPosX + C_Left_FrTx
                        lbl16棚番号NmFrom.Left = gudt項目Data(intCnt1).mintPosX + C_Left_FrNm
                        lbl16棚番号から.Left = gudt項目Data(intCnt1).mintPosX + C_Left_Kara
                        txt16棚番号To.Left = gudt項目Data(intCnt1).mintPosX + C_Left_ToTx
                        lbl16棚番号NmTo.Left = gudt項目Data(intCnt1).mintPosX + C_Left_ToNm
                        lbl16棚番号Note.Left = gudt項目Data(intCnt1).mintPosX + C_Left_FrTx

                        lbl16棚番号.Top = gudt項目Data(intCnt1).mintPosY
                        txt16棚番号From.Top = gudt項目Data(intCnt1).mintPosY
                        lbl16棚番号NmFrom.Top = gudt項目Data(intCnt1).mintPosY
                        lbl16棚番号から.Top = gudt項目Data(intCnt1).mintPosY
                        txt16棚番号To.Top = gudt項目Data(intCnt1).mintPosY
                        lbl16棚番号NmTo.Top = gudt項目Data(intCnt1).mintPosY
                        lbl16棚番号Note.Top = gudt項目Data(intCnt1).mintPosY + C_Top_Note

                        ' Same claim rule as the date row.
                        If gudt項目Data(intCnt1).mintIndex = 1 Then
                            mTxtBox = txt16棚番号From
                        ElseIf gudt項目Data(intCnt1).mintIndex = 3 Then
                            If (gintIni店舗 = 99999 Or gintIni店舗 = 0) = False Then
                                mTxtBox = txt16棚番号From
                            End If
                        End If

                        'タブインデックス
                        txt16棚番号From.TabIndex = gudt項目Data(intCnt1).mintIndex
                        txt16棚番号From.TabStop = CBool(gudt項目Data(intCnt1).mintTabStop)
                        ' Example: mintIndex 31 gives 31 to the From box and 32 to the To box.
                        txt16棚番号To.TabIndex = gudt項目Data(intCnt1).mintIndex + 1
                        txt16棚番号To.TabStop = CBool(gudt項目Data(intCnt1).mintTabStop)

                        '項目名
                        lbl16棚番号.Text = gudt項目Data(intCnt1).mstrName

                        '項目Fromから名称台帳を表示／非表示
                        lbl16棚番号.Visible = True
                        lbl16棚番号NmFrom.Visible = True
                        txt16棚番号From.Visible = True
                        lbl16棚番号.Enabled = True
                        lbl16棚番号NmFrom.Enabled = True
                        txt16棚番号From.Enabled = True
                        'ToTextフラグ
                        If gudt項目Data(intCnt1).mintToTxtFlag = 1 Then
                            ' The To side appears only with flag 1.
                            lbl16棚番号NmTo.Visible = True
                            lbl16棚番号から.Visible = True
                            txt16棚番号To.Visible = True
                            lbl16棚番号NmTo.Enabled = True
                            lbl16棚番号から.Enabled = True
                            txt16棚番号To.Enabled = True
                        End If

                        'Noteフラグ
                        If gudt項目Data(intCnt1).mintNoteFlag = 1 Then
                            lbl16棚番号Note.Visible = True
                            lbl16棚番号Note.Enabled = True
                            lbl16棚番号Note.Text = gudt項目Data(intCnt1).mstrNoteContents
                            ' Under a note, the name labels are hidden and disabled.
                            lbl16棚番号NmFrom.Visible = False
                            lbl16棚番号NmFrom.Enabled = False
                            lbl16棚番号NmTo.Visible = False
                            lbl16棚番号NmTo.Enabled = False
                        End If

                        ' Starting values go into both boxes.
                        txt16棚番号From.Text = CStr(gudt項目Data(intCnt1).mlngInitFrom)
                        txt16棚番号To.Text = CStr(gudt項目Data(intCnt1).mlngInitTo)

                        'テキストフォーマット
                        txt16棚番号From.NnsMaxByte = gudt項目Data(intCnt1).mintNnsMaxByte
                        txt16棚番号To.NnsMaxByte = gudt項目Data(intCnt1).mintNnsMaxByte
                        txt16棚番号From.MaxLength = gudt項目Data(intCnt1).mintNnsMaxByte
                        txt16棚番号To.MaxLength = gudt項目Data(intCnt1).mintNnsMaxByte

                        'テキストにcmbとtxtのindexをセット
                        txt16棚番号From.Tag = C_棚番号
                        ' Both boxes carry C_棚番号.
                        txt16棚番号To.Tag = C_棚番号

                        'Y座標制限用（一番上のYと一番下のY）
                        If intStartLine > txt16棚番号From.Top Then
                            ' Example: Top 35 lowers intStartLine to 35 when every earlier counted
                            ' control sat lower.
                            intStartLine = txt16棚番号From.Top
                        End If
                        If intEndLine < txt16棚番号From.Top + txt16棚番号From.Height Then
                            intEndLine = txt16棚番号From.Top + txt16棚番号From.Height
                        End If

                    End If

                ' Same steps as the C_担当 block, with the C_端末番号 controls and Tag.
                Case C_端末番号
                    '項目
                    If gudt項目Data(intCnt1).mintFlag = 1 Then

                        '位置をセット
                        lbl17端末番号.Left = gudt項目Data(intCnt1).mintPosX
                        txt17端末番号From.Left = gudt項目Data(intCnt1).mintPosX + C_Left_FrTx
                        lbl17端末番号から.Left = gudt項目Data(intCnt1).mintPosX + C_Left_Kara
                        txt17端末番号To.Left = gudt項目Data(intCnt1).mintPosX + C_Left_ToTx

                        lbl17端末番号.Top = gudt項目Data(intCnt1).mintPosY
                        txt17端末番号From.Top = gudt項目Data(intCnt1).mintPosY
                        lbl17端末番号から.Top = gudt項目Data(intCnt1).mintPosY
                        txt17端末番号To.Top = gudt項目Data(intCnt1).mintPosY

                        lbl17端末番号NmFrom.Left = gudt項目Data(intCnt1).mintPosX + C_Left_FrNm
                        lbl17端末番号NmTo.Left = gudt項目Data(intCnt1).mintPosX + C_Left_ToNm
                        lbl17端末番号Note.Left = gudt項目Data(intCnt1).mintPosX + C_Left_FrTx

                        lbl17端末番号NmFrom.Top = gudt項目Data(intCnt1).mintPosY
                        lbl17端末番号NmTo.Top = gudt項目Data(intCnt1).mintPosY
                        lbl17端末番号Note.Top = gudt項目Data(intCnt1).mintPosY + C_Top_Note

                        ' Same claim rule as the date row.
                        If gudt項目Data(intCnt1).mintIndex = 1 Then
                            mTxtBox = txt17端末番号From
                        ElseIf gudt項目Data(intCnt1).mintIndex = 3 Then
                            If (gintIni店舗 = 99999 Or gintIni店舗 = 0) = False Then
                                mTxtBox = txt17端末番号From
                            End If
                        End If

                        'タブインデックス
                        txt17端末番号From.TabIndex = gudt項目Data(intCnt1).mintIndex
                        txt17端末番号From.TabStop = CBool(gudt項目Data(intCnt1).mintTabStop)
                        ' Example: mintIndex 33 gives 33 to the From box and 34 to the To box.
                        txt17端末番号To.TabIndex = gudt項目Data(intCnt1).mintIndex + 1
                        txt17端末番号To.TabStop = CBool(gudt項目Data(intCnt1).mintTabStop)

                        '項目名
                        lbl17端末番号.Text = gudt項目Data(intCnt1).mstrName

                        '項目Fromから名称台帳を表示／非表示
                        lbl17端末番号.Visible = True
                        lbl17端末番号NmFrom.Visible = True
                        txt17端末番号From.Visible = True
                        lbl17端末番号.Enabled = True
                        lbl17端末番号NmFrom.Enabled = True
                        txt17端末番号From.Enabled = True
                        'ToTextフラグ
                        If gudt項目Data(intCnt1).mintToTxtFlag = 1 Then
                            ' The To side is shown and enabled only with flag 1.
                            lbl17端末番号NmTo.Visible = True
                            lbl17端末番号から.Visible = True
                            txt17端末番号To.Visible = True
                            lbl17端末番号NmTo.Enabled = True
                            lbl17端末番号から.Enabled = True
                            txt17端末番号To.Enabled = True
                        End If

                        'Noteフラグ
                        If gudt項目Data(intCnt1).mintNoteFlag = 1 Then
                            lbl17端末番号Note.Visible = True
                            lbl17端末番号Note.Enabled = True
                            lbl17端末番号Note.Text = gudt項目Data(intCnt1).mstrNoteContents
                            ' Under a note, the name labels are hidden and disabled while both
                            ' boxes stay in use.
                            lbl17端末番号NmFrom.Visible = False
                            lbl17端末番号NmFrom.Enabled = False
                            lbl17端末番号NmTo.Visible = False
                            lbl17端末番号NmTo.Enabled = False
                        End If

                        ' Starting values go into both boxes.
                        txt17端末番号From.Text = CStr(gudt項目Data(intCnt1).mlngInitFrom)
                        txt17端末番号To.Text = CStr(gudt項目Data(intCnt1).mlngInitTo)

                        'テキストフォーマット
                        txt17端末番号From.NnsMaxByte = gudt項目Data(intCnt1).mintNnsMaxByte
                        txt17端末番号To.NnsMaxByte = gudt項目Data(intCnt1).mintNnsMaxByte
                        txt17端末番号From.MaxLength = gudt項目Data(intCnt1).mintNnsMaxByte
                        txt17端末番号To.MaxLength = gudt項目Data(intCnt1).mintNnsMaxByte

                        'テキストにcmbとtxtのindexをセット
                        txt17端末番号From.Tag = C_端末番号
                        ' Both boxes carry C_端末番号.
                        txt17端末番号To.Tag = C_端末番号

                        'Y座標制限用（一番上のYと一番下のY）
                        If intStartLine > txt17端末番号From.Top Then
                            intStartLine = txt17端末番号From.Top
                        End If
                        If intEndLine < txt17端末番号From.Top + txt17端末番号From.Height Then
                            ' Example: Top 300 with Height 22 gives a bottom of 322.
                            intEndLine = txt17端末番号From.Top + txt17端末番号From.Height
                        End If

                    End If

                ' Same steps as the C_担当 block, with the C_区分 controls and Tag.
                Case C_区分
                    '項目
                    If gudt項目Data(intCnt1).mintFlag = 1 Then

                        '位置をセット
                        lbl18区分.Left = gudt項目Data(intCnt1).mintPosX
                        txt18区分From.Left = gudt項目Data(intCnt1).mintPosX + C_Left_FrTx
                        lbl18区分から.Left = gudt項目Data(intCnt1).mintPosX + C_Left_Kara
                        txt18区分To.Left = gudt項目Data(intCnt1).mintPosX + C_Left_ToTx

                        lbl18区分.Top = gudt項目Data(intCnt1).mintPosY
                        txt18区分From.Top = gudt項目Data(intCnt1).mintPosY
                        lbl18区分から.Top = gudt項目Data(intCnt1).mintPosY
                        txt18区分To.Top = gudt項目Data(intCnt1).mintPosY

                        lbl18区分NmFrom.Left = gudt項目Data(intCnt1).mintPosX + C_Left_FrNm
                        lbl18区分NmTo.Left = gudt項目Data(intCnt1).mintPosX + C_Left_ToNm
                        lbl18区分Note.Left = gudt項目Data(intCnt1).mintPosX + C_Left_FrTx

                        lbl18区分NmFrom.Top = gudt項目Data(intCnt1).mintPosY
                        lbl18区分NmTo.Top = gudt項目Data(intCnt1).mintPosY
                        lbl18区分Note.Top = gudt項目Data(intCnt1).mintPosY + C_Top_Note

                        ' Same claim rule as the date row.
                        If gudt項目Data(intCnt1).mintIndex = 1 Then
                            mTxtBox = txt18区分From
                        ElseIf gudt項目Data(intCnt1).mintIndex = 3 Then
                            If (gintIni店舗 = 99999 Or gintIni店舗 = 0) = False Then
                                mTxtBox = txt18区分From
                            End If
                        End If

                        'タブインデックス
                        txt18区分From.TabIndex = gudt項目Data(intCnt1).mintIndex
                        txt18区分From.TabStop = CBool(gudt項目Data(intCnt1).mintTabStop)
                        ' Example: mintIndex 35 gives 35 to the From box and 36 to the To box.
                        txt18区分To.TabIndex = gudt項目Data(intCnt1).mintIndex + 1
                        txt18区分To.TabStop = CBool(gudt項目Data(intCnt1).mintTabStop)

                        '項目名
                        lbl18区分.Text = gudt項目Data(intCnt1).mstrName

                        '項目Fromから名称台帳を表示／非表示
                        lbl18区分.Visible = True
                        lbl18区分NmFrom.Visible = True
                        txt18区分From.Visible = True
                        lbl18区分.Enabled = True
                        lbl18区分NmFrom.Enabled = True
                        txt18区分From.Enabled = True
                        'ToTextフラグ
                        If gudt項目Data(intCnt1).mintToTxtFlag = 1 Then
                            ' The To side appears only with flag 1.
                            lbl18区分NmTo.Visible = True
                            lbl18区分から.Visible = True
                            txt18区分To.Visible = True
                            lbl18区分NmTo.Enabled = True
                            lbl18区分から.Enabled = True
                            txt18区分To.Enabled = True
                        End If

                        'Noteフラグ
                        If gudt項目Data(intCnt1).mintNoteFlag = 1 Then
                            lbl18区分Note.Visible = True
                            lbl18区分Note.Enabled = True
                            lbl18区分Note.Text = gudt項目Data(intCnt1).mstrNoteContents
                            ' Under a note, the name labels are hidden and disabled.
                            lbl18区分NmFrom.Visible = False
                            lbl18区分NmFrom.Enabled = False
                            lbl18区分NmTo.Visible = False
                            lbl18区分NmTo.Enabled = False
                        End If

                        ' Starting values go into both boxes.
                        txt18区分From.Text = CStr(gudt項目Data(intCnt1).mlngInitFrom)
                        txt18区分To.Text = CStr(gudt項目Data(intCnt1).mlngInitTo)

                        'テキストフォーマット
                        txt18区分From.NnsMaxByte = gudt項目Data(intCnt1).mintNnsMaxByte
                        txt18区分To.NnsMaxByte = gudt項目Data(intCnt1).mintNnsMaxByte
                        txt18区分From.MaxLength = gudt項目Data(intCnt1).mintNnsMaxByte
                        txt18区分To.MaxLength = gudt項目Data(intCnt1).mintNnsMaxByte

                        'テキストにcmbとtxtのindexをセット
                        txt18区分From.Tag = C_区分
                        ' Both boxes carry C_区分.
                        txt18区分To.Tag = C_区分

                        'Y座標制限用（一番上のYと一番下のY）
                        If intStartLine > txt18区分From.Top Then
                            ' The top mark follows the highest From box of any counted row.
                            intStartLine = txt18区分From.Top
                        End If
                        If intEndLine < txt18区分From.Top + txt18区分From.Height Then
                            intEndLine = txt18区分From.Top + txt18区分From.Height
                        End If

                    End If

                ' Same steps as the C_担当 block, with the C_振替区分 controls and Tag.
                Case C_振替区分
                    '項目
                    If gudt項目Data(intCnt1).mintFlag = 1 Then

                        '位置をセット
                        lbl19振替区分.Left = gudt項目Data(intCnt1).mintPosX
                        txt19振替区分From.Left = gudt項目Data(intCnt1).mintPosX + C_Left_FrTx
                        lbl19振替区分から.Left = gudt項目Data(intCnt1).mintPosX + C_Left_Kara
                        txt19振替区分To.Left = gudt項目Data(intCnt1).mintPosX + C_Left_ToTx

                        lbl19振替区分.Top = gudt項目Data(intCnt1).mintPosY
                        txt19振替区分From.Top = gudt項目Data(intCnt1).mintPosY
                        lbl19振替区分から.Top = gudt項目Data(intCnt1).mintPosY
                        txt19振替区分To.Top = gudt項目Data(intCnt1).mintPosY

                        lbl19振替区分NmFrom.Left = gudt項目Data(intCnt1).mintPosX + C_Left_FrNm
                        lbl19振替区分NmTo.Left = gudt項目Data(intCnt1).mintPosX + C_Left_ToNm
                        lbl19振替区分Note.Left = gudt項目Data(intCnt1).mintPosX + C_Left_FrTx

                        lbl19振替区分NmFrom.Top = gudt項目Data(intCnt1).mintPosY
                        lbl19振替区分NmTo.Top = gudt項目Data(intCnt1).mintPosY
                        lbl19振替区分Note.Top = gudt項目Data(intCnt1).mintPosY + C_Top_Note

                        ' Same claim rule as the date row.
                        If gudt項目Data(intCnt1).mintIndex = 1 Then
                            mTxtBox = txt19振替区分From
                        ElseIf gudt項目Data(intCnt1).mintIndex = 3 Then
                            If (gintIni店舗 = 99999 Or gintIni店舗 = 0) = False Then
                                mTxtBox = txt19振替区分From
                            End If
                        End If

                        'タブインデックス
                        txt19振替区分From.TabIndex = gudt項目Data(intCnt1).mintIndex
                        txt19振替区分From.TabStop = CBool(gudt項目Data(intCnt1).mintTabStop)
                        ' Example: mintIndex 37 gives 37 to the From box and 38 to the To box.
                        txt19振替区分To.TabIndex = gudt項目Data(intCnt1).mintIndex + 1
                        txt19振替区分To.TabStop = CBool(gudt項目Data(intCnt1).mintTabStop)

                        '項目名
                        lbl19振替区分.Text = gudt項目Data(intCnt1).mstrName

                        '項目Fromから名称台帳を表示／非表示
                        lbl19振替区分.Visible = True
                        lbl19振替区分NmFrom.Visible = True
                        txt19振替区分From.Visible = True
                        lbl19振替区分.Enabled = True
                        lbl19振替区分NmFrom.Enabled = True
                        txt19振替区分From.Enabled = True
                        'ToTextフラグ
                        If gudt項目Data(intCnt1).mintToTxtFlag = 1 Then
                            ' The To side is shown only with flag 1.
                            lbl19振替区分NmTo.Visible = True
                            lbl19振替区分から.Visible = True
                            txt19振替区分To.Visible = True
                            lbl19振替区分NmTo.Enabled = True
                            lbl19振替区分から.Enabled = True
                            txt19振替区分To.Enabled = True
                        End If

                        'Noteフラグ
                        If gudt項目Data(intCnt1).mintNoteFlag = 1 Then
                            lbl19振替区分Note.Visible = True
                            lbl19振替区分Note.Enabled = True
                            lbl19振替区分Note.Text = gudt項目Data(intCnt1).mstrNoteContents
                            ' Under a note, the name labels are hidden and disabled.
                            lbl19振替区分NmFrom.Visible = False
                            lbl19振替区分NmFrom.Enabled = False
                            lbl19振替区分NmTo.Visible = False
                            lbl19振替区分NmTo.Enabled = False
                        End If

                        ' Starting values go into both boxes.
                        txt19振替区分From.Text = CStr(gudt項目Data(intCnt1).mlngInitFrom)
                        txt19振替区分To.Text = CStr(gudt項目Data(intCnt1).mlngInitTo)

                        'テキストフォーマット
                        txt19振替区分From.NnsMaxByte = gudt項目Data(intCnt1).mintNnsMaxByte
                        txt19振替区分To.NnsMaxByte = gudt項目Data(intCnt1).mintNnsMaxByte
                        txt19振替区分From.MaxLength = gudt項目Data(intCnt1).mintNnsMaxByte
                        txt19振替区分To.MaxLength = gudt項目Data(intCnt1).mintNnsMaxByte

                        'テキストにcmbとtxtのindexをセット
                        txt19振替区分From.Tag = C_振替区分
                        ' Both boxes carry C_振替区分.
                        txt19振替区分To.Tag = C_振替区分

                        'Y座標制限用（一番上のYと一番下のY）
                        If intStartLine > txt19振替区分From.Top Then
                            intStartLine = txt19振替区分From.Top
                        End If
                        If intEndLine < txt19振替区分From.Top + txt19振替区分From.Height Then
                            ' Example: Top 330 with Height 22 sets intEndLine to 352 when nothing
                            ' counted so far reached lower.
                            intEndLine = txt19振替区分From.Top + txt19振替区分From.Height
                        End If

                    End If

                ' Same steps as the C_担当 block, with the C_伝票番号 controls and Tag.
                Case C_伝票番号
                    '項目
                    If gudt項目Data(intCnt1).mintFlag = 1 Then

                        '位置をセット
                        lbl20伝票番号.Left = gudt項目Data(intCnt1).mintPosX
                        txt20伝票番号From.Left = gudt項目Data(intCnt1).mintPosX + C_Left_FrTx
                        lbl20伝票番号から.Left = gudt項目Data(intCnt1).mintPosX + C_Left_Kara
                        txt20伝票番号To.Left = gudt項目Data(intCnt1).mintPosX + C_Left_ToTx

                        lbl20伝票番号.Top = gudt項目Data(intCnt1).mintPosY
                        txt20伝票番号From.Top = gudt項目Data(intCnt1).mintPosY
                        lbl20伝票番号から.Top = gudt項目Data(intCnt1).mintPosY
                        txt20伝票番号To.Top = gudt項目Data(intCnt1).mintPosY

                        lbl20伝票番号NmFrom.Left = gudt項目Data(intCnt1).mintPosX + C_Left_FrNm
                        lbl20伝票番号NmTo.Left = gudt項目Data(intCnt1).mintPosX + C_Left_ToNm
                        lbl20伝票番号Note.Left = gudt項目Data(intCnt1).mintPosX + C_Left_FrTx

                        lbl20伝票番号NmFrom.Top = gudt項目Data(intCnt1).mintPosY
                        lbl20伝票番号NmTo.Top = gudt項目Data(intCnt1).mintPosY
                        lbl20伝票番号Note.Top = gudt項目Data(intCnt1).mintPosY + C_Top_Note

                        ' Same claim rule as the date row.
                        If gudt項目Data(intCnt1).mintIndex = 1 Then
                            mTxtBox = txt20伝票番号From
                        ElseIf gudt項目Data(intCnt1).mintIndex = 3 Then
                            If (gintIni店舗 = 99999 Or gintIni店舗 = 0) = False Then
                                mTxtBox = txt20伝票番号From
                            End If
                        End If

                        'タブインデックス
                        txt20伝票番号From.TabIndex = gudt項目Data(intCnt1).mintIndex
                        txt20伝票番号From.TabStop = CBool(gudt項目Data(intCnt1).mintTabStop)
                        ' Example: mintIndex 39 gives 39 to the From box and 40 to the To box.
                        txt20伝票番号To.TabIndex = gudt項目Data(intCnt1).mintIndex + 1
                        txt20伝票番号To.TabStop = CBool(gudt項目Data(intCnt1).mintTabStop)

                        '項目名
                        lbl20伝票番号.Text = gudt項目Data(intCnt1).mstrName

                        '項目Fromから名称台帳を表示／非表示
                        lbl20伝票番号.Visible = True
                        lbl20伝票番号NmFrom.Visible = True
                        txt20伝票番号From.Visible = True
                        lbl20伝票番号.Enabled = True
                        lbl20伝票番号NmFrom.Enabled = True
                        txt20伝票番号From.Enabled = True
                        'ToTextフラグ
                        If gudt項目Data(intCnt1).mintToTxtFlag = 1 Then
                            ' The To side appears only with flag 1.
                            lbl20伝票番号NmTo.Visible = True
                            lbl20伝票番号から.Visible = True
                            txt20伝票番号To.Visible = True
                            lbl20伝票番号NmTo.Enabled = True
                            lbl20伝票番号から.Enabled = True
                            txt20伝票番号To.Enabled = True
                        End If

                        'Noteフラグ
                        If gudt項目Data(intCnt1).mintNoteFlag = 1 Then
                            lbl20伝票番号Note.Visible = True
                            lbl20伝票番号Note.Enabled = True
                            lbl20伝票番号Note.Text = gudt項目Data(intCnt1).mstrNoteContents
                            ' Under a note, the name labels are hidden and disabled.
                            lbl20伝票番号NmFrom.Visible = False
                            lbl20伝票番号NmFrom.Enabled = False
                            lbl20伝票番号NmTo.Visible = False
                            lbl20伝票番号NmTo.Enabled = False
                        End If

                        ' Starting values go into both boxes.
                        txt20伝票番号From.Text = CStr(gudt項目Data(intCnt1).mlngInitFrom)
                        txt20伝票番号To.Text = CStr(gudt項目Data(intCnt1).mlngInitTo)

                        'テキストフォーマット
                        txt20伝票番号From.NnsMaxByte = gudt項目Data(intCnt1).mintNnsMaxByte
                        txt20伝票番号To.NnsMaxByte = gudt項目Data(intCnt1).mintNnsMaxByte
                        txt20伝票番号From.MaxLength = gudt項目Data(intCnt1).mintNnsMaxByte
                        txt20伝票番号To.MaxLength = gudt項目Data(intCnt1).mintNnsMaxByte

                        'テキストにcmbとtxtのindexをセット
                        txt20伝票番号From.Tag = C_伝票番号
                        ' Both boxes carry C_伝票番号.
                        txt20伝票番号To.Tag = C_伝票番号

                        'Y座標制限用（一番上のYと一番下のY）
                        If intStartLine > txt20伝票番号From.Top Then
                            ' This row lowers the top mark only if it is above every row counted
                            ' so far.
                            intStartLine = txt20伝票番号From.Top
                        End If
                        If intEndLine < txt20伝票番号From.Top + txt20伝票番号From.Height Then
                            intEndLine = txt20伝票番号From.Top + txt20伝票番号From.Height
                        End If

                    End If

                ' Same steps as the C_担当 block, with the C_特売 controls and Tag.
                Case C_特売
                    '項目
                    If gudt項目Data(intCnt1).mintFlag = 1 Then

                        '位置をセット
                        lbl21特売.Left = gudt項目Data(intCnt1).mintPosX
                        txt21特売From.Left = gudt項目Data(intCnt1).mintPosX + C_Left_FrTx
                        lbl21特売から.Left = gudt項目Data(intCnt1).mintPosX + C_Left_Kara
                        txt21特売To.Left = gudt項目Data(intCnt1).mintPosX + C_Left_ToTx

                        lbl21特売.Top = gudt項目Data(intCnt1).mintPosY
                        txt21特売From.Top = gudt項目Data(intCnt1).mintPosY
                        lbl21特売から.Top = gudt項目Data(intCnt1).mintPosY
                        txt21特売To.Top = gudt項目Data(intCnt1).mintPosY

                        lbl21特売NmFrom.Left = gudt項目Data(intCnt1).mintPosX + C_Left_FrNm
                        lbl21特売NmTo.Left = gudt項目Data(intCnt1).mintPosX + C_Left_ToNm
                        lbl21特売Note.Left = gudt項目Data(intCnt1).mintPosX + C_Left_FrTx

                        lbl21特売NmFrom.Top = gudt項目Data(intCnt1).mintPosY
                        lbl21特売NmTo.Top = gudt項目Data(intCnt1).mintPosY
                        lbl21特売Note.Top = gudt項目Data(intCnt1).mintPosY + C_Top_Note

                        ' Same claim rule as the date row.
                        If gudt項目Data(intCnt1).mintIndex = 1 Then
                            mTxtBox = txt21特売From
                        ElseIf gudt項目Data(intCnt1).mintIndex = 3 Then
                            If (gintIni店舗 = 99999 Or gintIni店舗 = 0) = False Then
                                mTxtBox = txt21特売From
                            End If
                        End If

                        'タブインデックス
                        txt21特売From.TabIndex = gudt項目Data(intCnt1).mintIndex
                        txt21特売From.TabStop = CBool(gudt項目Data(intCnt1).mintTabStop)
                        ' Example: mintIndex 41 gives 41 to the From box and 42 to the To box.
                        txt21特売To.TabIndex = gudt項目Data(intCnt1).mintIndex + 1
                        txt21特売To.TabStop = CBool(gudt項目Data(intCnt1).mintTabStop)

                        '項目名
                        lbl21特売.Text = gudt項目Data(intCnt1).mstrName

                        '項目Fromから名称台帳を表示／非表示
                        lbl21特売.Visible = True
                        lbl21特売NmFrom.Visible = True
                        txt21特売From.Visible = True
                        lbl21特売.Enabled = True
                        lbl21特売NmFrom.Enabled = True
                        txt21特売From.Enabled = True
                        'ToTextフラグ
                        If gudt項目Data(intCnt1).mintToTxtFlag = 1 Then
                            ' The To side is shown only with flag 1.
                            lbl21特売NmTo.Visible = True
                            lbl21特売から.Visible = True
                            txt21特売To.Visible = True
                            lbl21特売NmTo.Enabled = True
                            lbl21特売から.Enabled = True
                            txt21特売To.Enabled = True
                        End If

                        'Noteフラグ
                        If gudt項目Data(intCnt1).mintNoteFlag = 1 Then
                            lbl21特売Note.Visible = True
                            lbl21特売Note.Enabled = True
                            lbl21特売Note.Text = gudt項目Data(intCnt1).mstrNoteContents
                            ' Under a note, the name labels are hidden and disabled.
                            lbl21特売NmFrom.Visible = False
                            lbl21特売NmFrom.Enabled = False
                            lbl21特売NmTo.Visible = False
                            lbl21特売NmTo.Enabled = False
                        End If

                        ' Starting values go into both boxes.
                        txt21特売From.Text = CStr(gudt項目Data(intCnt1).mlngInitFrom)
                        txt21特売To.Text = CStr(gudt項目Data(intCnt1).mlngInitTo)

                        'テキストフォーマット
                        txt21特売From.NnsMaxByte = gudt項目Data(intCnt1).mintNnsMaxByte
                        txt21特売To.NnsMaxByte = gudt項目Data(intCnt1).mintNnsMaxByte
                        txt21特売From.MaxLength = gudt項目Data(intCnt1).mintNnsMaxByte
                        txt21特売To.MaxLength = gudt項目Data(intCnt1).mintNnsMaxByte

                        'テキストにcmbとtxtのindexをセット
                        txt21特売From.Tag = C_特売
                        ' Both boxes carry C_特売.
                        txt21特売To.Tag = C_特売

                        'Y座標制限用（一番上のYと一番下のY）
                        If intStartLine > txt21特売From.Top Then
                            intStartLine = txt21特売From.Top
                        End If
                        If intEndLine < txt21特売From.Top + txt21特売From.Height Then
                            ' The bottom mark includes the box's Height, so a taller box raises
                            ' the header even at the same Top.
                            intEndLine = txt21特売From.Top + txt21特売From.Height
                        End If

                    End If

                ' Same steps as the C_担当 block, with the C_委託 controls and Tag.
                Case C_委託
                    '項目
                    If gudt項目Data(intCnt1).mintFlag = 1 Then

                        '位置をセット
                        lbl22委託.Left = gudt項目Data(intCnt1).mintPosX
                        txt22委託From.Left = gudt項目Data(intCnt1).mintPosX + C_Left_FrTx
                        lbl22委託から.Left = gudt項目Data(intCnt1).mintPosX + C_Left_Kara
                        txt22委託To.Left = gudt項目Data(intCnt1).mintPosX + C_Left_ToTx

                        lbl22委託.Top = gudt項目Data(intCnt1).mintPosY
                        txt22委託From.Top = gudt項目Data(intCnt1).mintPosY
                        lbl22委託から.Top = gudt項目Data(intCnt1).mintPosY
                        txt22委託To.Top = gudt項目Data(intCnt1).mintPosY

                        lbl22委託NmFrom.Left = gudt項目Data(intCnt1).mintPosX + C_Left_FrNm
                        lbl22委託NmTo.Left = gudt項目Data(intCnt1).mintPosX + C_Left_ToNm
                        lbl22委託Note.Left = gudt項目Data(intCnt1).mintPosX + C_Left_FrTx

                        lbl22委託NmFrom.Top = gudt項目Data(intCnt1).mintPosY
                        lbl22委託NmTo.Top = gudt項目Data(intCnt1).mintPosY
                        lbl22委託Note.Top = gudt項目Data(intCnt1).mintPosY + C_Top_Note

                        ' Same claim rule as the date row.
                        If gudt項目Data(intCnt1).mintIndex = 1 Then
                            mTxtBox = txt22委託From
                        ElseIf gudt項目Data(intCnt1).mintIndex = 3 Then
                            If (gintIni店舗 = 99999 Or gintIni店舗 = 0) = False Then
                                mTxtBox = txt22委託From
                            End If
                        End If

                        'タブインデックス
                        txt22委託From.TabIndex = gudt項目Data(intCnt1).mintIndex
                        txt22委託From.TabStop = CBool(gudt項目Data(intCnt1).mintTabStop)
                        ' Example: mintIndex 43 gives 43 to the From box and 44 to the To box.
                        txt22委託To.TabIndex = gudt項目Data(intCnt1).mintIndex + 1
                        txt22委託To.TabStop = CBool(gudt項目Data(intCnt1).mintTabStop)

                        '項目名
                        lbl22委託.Text = gudt項目Data(intCnt1).mstrName

                        '項目Fromから名称台帳を表示／非表示
                        lbl22委託.Visible = True
                        lbl22委託NmFrom.Visible = True
                        txt22委託From.Visible = True
                        lbl22委託.Enabled = True
                        lbl22委託NmFrom.Enabled = True
                        txt22委託From.Enabled = True

                        'ToTextフラグ
                        If gudt項目Data(intCnt1).mintToTxtFlag = 1 Then
                            ' The To side appears only with flag 1.
                            lbl22委託NmTo.Visible = True
                            lbl22委託から.Visible = True
                            txt22委託To.Visible = True
                            lbl22委託NmTo.Enabled = True
                            lbl22委託から.Enabled = True
                            txt22委託To.Enabled = True
                        End If

                        'Noteフラグ
                        If gudt項目Data(intCnt1).mintNoteFlag = 1 Then
                            lbl22委託Note.Visible = True
                            lbl22委託Note.Enabled = True
                            lbl22委託Note.Text = gudt項目Data(intCnt1).mstrNoteContents
                            ' Under a note, the name labels are hidden and disabled.
                            lbl22委託NmFrom.Visible = False
                            lbl22委託NmFrom.Enabled = False
                            lbl22委託NmTo.Visible = False
                            lbl22委託NmTo.Enabled = False
                        End If

                        ' Starting values go into both boxes.
                        txt22委託From.Text = CStr(gudt項目Data(intCnt1).mlngInitFrom)
                        txt22委託To.Text = CStr(gudt項目Data(intCnt1).mlngInitTo)

                        'テキストフォーマット
                        txt22委託From.NnsMaxByte = gudt項目Data(intCnt1).mintNnsMaxByte
                        txt22委託To.NnsMaxByte = gudt項目Data(intCnt1).mintNnsMaxByte
                        txt22委託From.MaxLength = gudt項目Data(intCnt1).mintNnsMaxByte
                        txt22委託To.MaxLength = gudt項目Data(intCnt1).mintNnsMaxByte

                        'テキストにcmbとtxtのindexをセット
                        txt22委託From.Tag = C_委託
                        ' Both boxes carry C_委託.
                        txt22委託To.Tag = C_委託

                        'Y座標制限用（一番上のYと一番下のY）
                        If intStartLine > txt22委託From.Top Then
                            ' Example: Top 45 lowers intStartLine to 45 when every earlier counted
                            ' control sat lower.
                            intStartLine = txt22委託From.Top
                        End If
                        If intEndLine < txt22委託From.Top + txt22委託From.Height Then
                            intEndLine = txt22委託From.Top + txt22委託From.Height
                        End If

                    End If

                ' Same layout as row 11, with Tag C_移動先店舗. It does not share the gintIni店舗
                ' handling of row 3.
                Case C_移動先店舗
                    '項目
                    If gudt項目Data(intCnt1).mintFlag = 1 Then

                        '位置をセット
                        lbl23移動先店舗.Left = gudt項目Data(intCnt1).mintPosX
                        ' Same placement order as the C_担当 block: inputs first, then name and note
                        ' labels.
                        txt23移動先店舗From.Left = gudt項目Data(intCnt1).mintPosX + C_Left_FrTx
                        lbl23移動先店舗から.Left = gudt項目Data(intCnt1).mintPosX + C_Left_Kara
                        txt23移動先店舗To.Left = gudt項目Data(intCnt1).mintPosX + C_Left_ToTx

                        lbl23移動先店舗.Top = gudt項目Data(intCnt1).mintPosY
                        txt23移動先店舗From.Top = gudt項目Data(intCnt1).mintPosY
                        lbl23移動先店舗から.Top = gudt項目Data(intCnt1).mintPosY
                        txt23移動先店舗To.Top = gudt項目Data(intCnt1).mintPosY

                        lbl23移動先店舗NmFrom.Left = gudt項目Data(intCnt1).mintPosX + C_Left_FrNm
                        lbl23移動先店舗NmTo.Left = gudt項目Data(intCnt1).mintPosX + C_Left_ToNm
                        lbl23移動先店舗Note.Left = gudt項目Data(intCnt1).mintPosX + C_Left_FrTx

                        lbl23移動先店舗NmFrom.Top = gudt項目Data(intCnt1).mintPosY
                        lbl23移動先店舗NmTo.Top = gudt項目Data(intCnt1).mintPosY
                        lbl23移動先店舗Note.Top = gudt項目Data(intCnt1).mintPosY + C_Top_Note

                        ' This row uses the same index-1 and index-3 rule as the date row.
                        ' gintIni店舗 does not disable its boxes.
                        If gudt項目Data(intCnt1).mintIndex = 1 Then
                            mTxtBox = txt23移動先店舗From
                        ElseIf gudt項目Data(intCnt1).mintIndex = 3 Then
                            If (gintIni店舗 = 99999 Or gintIni店舗 = 0) = False Then
                                mTxtBox = txt23移動先店舗From
                            End If
                        End If

                        'タブインデックス
                        txt23移動先店舗From.TabIndex = gudt項目Data(intCnt1).mintIndex
                        txt23移動先店舗From.TabStop = CBool(gudt項目Data(intCnt1).mintTabStop)
                        ' Example: mintIndex 45 gives 45 to the From box and 46 to the To box.
                        txt23移動先店舗To.TabIndex = gudt項目Data(intCnt1).mintIndex + 1
                        txt23移動先店舗To.TabStop = CBool(gudt項目Data(intCnt1).mintTabStop)

                        '項目名
                        lbl23移動先店舗.Text = gudt項目Data(intCnt1).mstrName

                        '項目Fromから名称台帳を表示／非表示
                        lbl23移動先店舗.Visible = True
                        lbl23移動先店舗NmFrom.Visible = True
                        txt23移動先店舗From.Visible = True
                        lbl23移動先店舗.Enabled = True
                        lbl23移動先店舗NmFrom.Enabled = True
                        txt23移動先店舗From.Enabled = True
                        'ToTextフラグ
                        If gudt項目Data(intCnt1).mintToTxtFlag = 1 Then
                            ' The To side is shown and enabled only with flag 1. The store-enable
                            ' test does not touch this row.
                            lbl23移動先店舗NmTo.Visible = True
                            lbl23移動先店舗から.Visible = True
                            txt23移動先店舗To.Visible = True
                            lbl23移動先店舗NmTo.Enabled = True
                            lbl23移動先店舗から.Enabled = True
                            txt23移動先店舗To.Enabled = True
                        End If

                        'Noteフラグ
                        If gudt項目Data(intCnt1).mintNoteFlag = 1 Then
                            lbl23移動先店舗Note.Visible = True
                            lbl23移動先店舗Note.Enabled = True
                            lbl23移動先店舗Note.Text = gudt項目Data(intCnt1).mstrNoteContents
                            ' Under a note, the name labels are hidden and disabled.
                            lbl23移動先店舗NmFrom.Visible = False
                            lbl23移動先店舗NmFrom.Enabled = False
                            lbl23移動先店舗NmTo.Visible = False
                            lbl23移動先店舗NmTo.Enabled = False
                        End If

                        ' Starting values come from this row's own mlngInitFrom and mlngInitTo,
                        ' never from gintIni処理店舗.
                        txt23移動先店舗From.Text = CStr(gudt項目Data(intCnt1).mlngInitFrom)
                        txt23移動先店舗To.Text = CStr(gudt項目Data(intCnt1).mlngInitTo)

                        'テキストフォーマット
                        txt23移動先店舗From.NnsMaxByte = gudt項目Data(intCnt1).mintNnsMaxByte
                        txt23移動先店舗To.NnsMaxByte = gudt項目Data(intCnt1).mintNnsMaxByte
                        txt23移動先店舗From.MaxLength = gudt項目Data(intCnt1).mintNnsMaxByte
                        txt23移動先店舗To.MaxLength = gudt項目Data(intCnt1).mintNnsMaxByte

                        'テキストにcmbとtxtのindexをセット
                        txt23移動先店舗From.Tag = C_移動先店舗
                        ' Both boxes carry C_移動先店舗.
                        txt23移動先店舗To.Tag = C_移動先店舗

                        'Y座標制限用（一番上のYと一番下のY）
                        If intStartLine > txt23移動先店舗From.Top Then
                            intStartLine = txt23移動先店舗From.Top
                        End If
                        If intEndLine < txt23移動先店舗From.Top + txt23移動先店舗From.Height Then
                            ' Example: Top 360 with Height 22 gives a bottom of 382.
                            intEndLine = txt23移動先店舗From.Top + txt23移動先店舗From.Height
                        End If

                    End If

                ' Same steps as the C_担当 block, with the C_年月 controls and Tag.
                Case C_年月
                    '項目
                    If gudt項目Data(intCnt1).mintFlag = 1 Then

                        '位置をセット
                        lbl24年月.Left = gudt項目Data(intCnt1).mintPosX
                        txt24年月From.Left = gudt項目Data(intCnt1).mintPosX + C_Left_FrTx
                        lbl24年月から.Left = gudt項目Data(intCnt1).mintPosX + C_Left_Kara
                        txt24年月To.Left = gudt項目Data(intCnt1).mintPosX + C_Left_ToTx

                        lbl24年月.Top = gudt項目Data(intCnt1).mintPosY
                        txt24年月From.Top = gudt項目Data(intCnt1).mintPosY
                        lbl24年月から.Top = gudt項目Data(intCnt1).mintPosY
                        txt24年月To.Top = gudt項目Data(intCnt1).mintPosY

                        lbl24年月NmFrom.Left = gudt項目Data(intCnt1).mintPosX + C_Left_FrNm
                        lbl24年月NmTo.Left = gudt項目Data(intCnt1).mintPosX + C_Left_ToNm
                        lbl24年月Note.Left = gudt項目Data(intCnt1).mintPosX + C_Left_FrTx

                        lbl24年月NmFrom.Top = gudt項目Data(intCnt1).mintPosY
                        lbl24年月NmTo.Top = gudt項目Data(intCnt1).mintPosY
                        lbl24年月Note.Top = gudt項目Data(intCnt1).mintPosY + C_Top_Note

                        ' Same claim rule as the date row.
                        If gudt項目Data(intCnt1).mintIndex = 1 Then
                            mTxtBox = txt24年月From
                        ElseIf gudt項目Data(intCnt1).mintIndex = 3 Then
                            If (gintIni店舗 = 99999 Or gintIni店舗 = 0) = False Then
                                mTxtBox = txt24年月From
                            End If
                        End If

                        'タブインデックス
                        txt24年月From.TabIndex = gudt項目Data(intCnt1).mintIndex
                        txt24年月From.TabStop = CBool(gudt項目Data(intCnt1).mintTabStop)
                        ' Example: mintIndex 47 gives 47 to the From box and 48 to the To box.
                        txt24年月To.TabIndex = gudt項目Data(intCnt1).mintIndex + 1
                        txt24年月To.TabStop = CBool(gudt項目Data(intCnt1).mintTabStop)

                        '項目名
                        lbl24年月.Text = gudt項目Data(intCnt1).mstrName

                        '項目Fromから名称台帳を表示／非表示
                        lbl24年月.Visible = True
                        lbl24年月NmFrom.Visible = True
                        txt24年月From.Visible = True
                        lbl24年月.Enabled = True
                        lbl24年月NmFrom.Enabled = True
                        txt24年月From.Enabled = True
                        'ToTextフラグ
                        If gudt項目Data(intCnt1).mintToTxtFlag = 1 Then
                            ' The To side appears only with flag 1.
                            lbl24年月NmTo.Visible = True
                            lbl24年月から.Visible = True
                            txt24年月To.Visible = True
                            lbl24年月NmTo.Enabled = True
                            lbl24年月から.Enabled = True
                            txt24年月To.Enabled = True
                        End If

                        'Noteフラグ
                        If gudt項目Data(intCnt1).mintNoteFlag = 1 Then
                            lbl24年月Note.Visible = True
                            lbl24年月Note.Enabled = True
                            lbl24年月Note.Text = gudt項目Data(intCnt1).mstrNoteContents
                            ' Under a note, the name labels are hidden and disabled.
                            lbl24年月NmFrom.Visible = False
                            lbl24年月NmFrom.Enabled = False
                            lbl24年月NmTo.Visible = False
                            lbl24年月NmTo.Enabled = False
                        End If

                        ' Starting values go into both boxes.
                        txt24年月From.Text = CStr(gudt項目Data(intCnt1).mlngInitFrom)
                        txt24年月To.Text = CStr(gudt項目Data(intCnt1).mlngInitTo)

                        'テキストフォーマット
                        txt24年月From.NnsMaxByte = gudt項目Data(intCnt1).mintNnsMaxByte
                        txt24年月To.NnsMaxByte = gudt項目Data(intCnt1).mintNnsMaxByte
                        txt24年月From.MaxLength = gudt項目Data(intCnt1).mintNnsMaxByte
                        txt24年月To.MaxLength = gudt項目Data(intCnt1).mintNnsMaxByte

                        'テキストにcmbとtxtのindexをセット
                        txt24年月From.Tag = C_年月
                        ' Both boxes carry C_年月.
                        txt24年月To.Tag = C_年月

                        'Y座標制限用（一番上のYと一番下のY）
                        If intStartLine > txt24年月From.Top Then
                            ' The top mark follows the highest counted From box.
                            intStartLine = txt24年月From.Top
                        End If
                        If intEndLine < txt24年月From.Top + txt24年月From.Height Then
                            intEndLine = txt24年月From.Top + txt24年月From.Height
                        End If

                    End If

                ' Same steps as the C_担当 block, with the C_伝票日付 controls and Tag. This is the last
                ' block in the loop that writes starting text.
                Case C_伝票日付
                    '項目
                    If gudt項目Data(intCnt1).mintFlag = 1 Then

                        '位置をセット
                        lbl25伝票日付.Left = gudt項目Data(intCnt1).mintPosX
                        txt25伝票日付From.Left = gudt項目Data(intCnt1).mintPosX + C_Left_FrTx
                        lbl25伝票日付から.Left = gudt項目Data(intCnt1).mintPosX + C_Left_Kara
                        txt25伝票日付To.Left = gudt項目Data(intCnt1).mintPosX + C_Left_ToTx

                        lbl25伝票日付.Top = gudt項目Data(intCnt1).mintPosY
                        txt25伝票日付From.Top = gudt項目Data(intCnt1).mintPosY
                        lbl25伝票日付から.Top = gudt項目Data(intCnt1).mintPosY
                        txt25伝票日付To.Top = gudt項目Data(intCnt1).mintPosY

                        lbl25伝票日付NmFrom.Left = gudt項目Data(intCnt1).mintPosX + C_Left_FrNm
                        lbl25伝票日付NmTo.Left = gudt項目Data(intCnt1).mintPosX + C_Left_ToNm
                        lbl25伝票日付Note.Left = gudt項目Data(intCnt1).mintPosX + C_Left_FrTx

                        lbl25伝票日付NmFrom.Top = gudt項目Data(intCnt1).mintPosY
                        lbl25伝票日付NmTo.Top = gudt項目Data(intCnt1).mintPosY
                        lbl25伝票日付Note.Top = gudt項目Data(intCnt1).mintPosY + C_Top_Note

                        ' Same claim rule as the date row.
                        If gudt項目Data(intCnt1).mintIndex = 1 Then
                            mTxtBox = txt25伝票日付From
                        ElseIf gudt項目Data(intCnt1).mintIndex = 3 Then
                            If (gintIni店舗 = 99999 Or gintIni店舗 = 0) = False Then
                                mTxtBox = txt25伝票日付From
                            End If
                        End If

                        'タブインデックス
                        txt25伝票日付From.TabIndex = gudt項目Data(intCnt1).mintIndex
                        txt25伝票日付From.TabStop = CBool(gudt項目Data(intCnt1).mintTabStop)

                        ' Example: mintIndex 49 gives 49 to the From box and 50 to the To box.
                        txt25伝票日付To.TabIndex = gudt項目Data(intCnt1).mintIndex + 1
                        txt25伝票日付To.TabStop = CBool(gudt項目Data(intCnt1).mintTabStop)

                        '項目名
                        lbl25伝票日付.Text = gudt項目Data(intCnt1).mstrName

                        '項目Fromから名称台帳を表示／非表示
                        lbl25伝票日付.Visible = True
                        lbl25伝票日付NmFrom.Visible = True
                        txt25伝票日付From.Visible = True
                        lbl25伝票日付.Enabled = True
                        lbl25伝票日付NmFrom.Enabled = True
                        txt25伝票日付From.Enabled = True
                        'ToTextフラグ
                        If gudt項目Data(intCnt1).mintToTxtFlag = 1 Then
                            ' The To side is shown only with flag 1.
                            lbl25伝票日付NmTo.Visible = True
                            lbl25伝票日付から.Visible = True
                            txt25伝票日付To.Visible = True
                            lbl25伝票日付NmTo.Enabled = True
                            lbl25伝票日付から.Enabled = True
                            txt25伝票日付To.Enabled = True
                        End If

                        'Noteフラグ
                        If gudt項目Data(intCnt1).mintNoteFlag = 1 Then
                            lbl25伝票日付Note.Visible = True
                            lbl25伝票日付Note.Enabled = True
                            lbl25伝票日付Note.Text = gudt項目Data(intCnt1).mstrNoteContents
                            ' Under a note, the name labels are hidden and disabled.
                            lbl25伝票日付NmFrom.Visible = False
                            lbl25伝票日付NmFrom.Enabled = False
                            lbl25伝票日付NmTo.Visible = False
                            lbl25伝票日付NmTo.Enabled = False
                        End If

                        ' Starting values go into both boxes.
                        txt25伝票日付From.Text = CStr(gudt項目Data(intCnt1).mlngInitFrom)
                        txt25伝票日付To.Text = CStr(gudt項目Data(intCnt1).mlngInitTo)

                        'テキストフォーマット
                        txt25伝票日付From.NnsMaxByte = gudt項目Data(intCnt1).mintNnsMaxByte
                        txt25伝票日付To.NnsMaxByte = gudt項目Data(intCnt1).mintNnsMaxByte
                        txt25伝票日付From.MaxLength = gudt項目Data(intCnt1).mintNnsMaxByte
                        txt25伝票日付To.MaxLength = gudt項目Data(intCnt1).mintNnsMaxByte

                        'テキストにcmbとtxtのindexをセット
                        txt25伝票日付From.Tag = C_伝票日付
                        ' Both boxes carry C_伝票日付.
                        txt25伝票日付To.Tag = C_伝票日付

                        'Y座標制限用（一番上のYと一番下のY）
                        If intStartLine > txt25伝票日付From.Top Then
                            intStartLine = txt25伝票日付From.Top
                        End If
                        If intEndLine < txt25伝票日付From.Top + txt25伝票日付From.Height Then
                            ' Example: Top 390 with Height 22 sets intEndLine to 412 when nothing
                            ' counted so far reached lower.
                            intEndLine = txt25伝票日付From.Top + txt25伝票日付From.Height
                        End If

                    End If

                ' This row writes no initial text, so its boxes keep what they held before.
                Case C_入荷日付
                    '項目
                    If gudt項目Data(intCnt1).mintFlag = 1 Then

                        '位置をセット
                        lbl26入荷日付.Left = gudt項目Data(intCnt1).mintPosX
                        ' Placement uses the same offsets as the other rows without combos.
                        txt26入荷日付From.Left = gudt項目Data(intCnt1).mintPosX + C_Left_FrTx
                        lbl26入荷日付から.Left = gudt項目Data(intCnt1).mintPosX + C_Left_Kara
                        txt26入荷日付To.Left = gudt項目Data(intCnt1).mintPosX + C_Left_ToTx

                        lbl26入荷日付.Top = gudt項目Data(intCnt1).mintPosY
                        txt26入荷日付From.Top = gudt項目Data(intCnt1).mintPosY
                        lbl26入荷日付から.Top = gudt項目Data(intCnt1).mintPosY
                        txt26入荷日付To.Top = gudt項目Data(intCnt1).mintPosY

                        lbl26入荷日付NmFrom.Left = gudt項目Data(intCnt1).mintPosX + C_Left_FrNm
                        lbl26入荷日付NmTo.Left = gudt項目Data(intCnt1).mintPosX + C_Left_ToNm
                        lbl26入荷日付Note.Left = gudt項目Data(intCnt1).mintPosX + C_Left_FrTx

                        lbl26入荷日付NmFrom.Top = gudt項目Data(intCnt1).mintPosY
                        lbl26入荷日付NmTo.Top = gudt項目Data(intCnt1).mintPosY
                        lbl26入荷日付Note.Top = gudt項目Data(intCnt1).mintPosY + C_Top_Note

                        ' Same claim rule as the date row.
                        If gudt項目Data(intCnt1).mintIndex = 1 Then
                            mTxtBox = txt26入荷日付From
                        ElseIf gudt項目Data(intCnt1).mintIndex = 3 Then
                            If (gintIni店舗 = 99999 Or gintIni店舗 = 0) = False Then
                                mTxtBox = txt26入荷日付From
                            End If
                        End If

                        'タブインデックス
                        txt26入荷日付From.TabIndex = gudt項目Data(intCnt1).mintIndex
                        txt26入荷日付From.TabStop = CBool(gudt項目Data(intCnt1).mintTabStop)
                        ' Example: mintIndex 51 gives 51 to the From box and 52 to the To box.
                        txt26入荷日付To.TabIndex = gudt項目Data(intCnt1).mintIndex + 1
                        txt26入荷日付To.TabStop = CBool(gudt項目Data(intCnt1).mintTabStop)

                        '項目名
                        lbl26入荷日付.Text = gudt項目Data(intCnt1).mstrName

                        '項目Fromから名称台帳を表示／非表示
                        lbl26入荷日付.Visible = True
                        lbl26入荷日付NmFrom.Visible = True
                        txt26入荷日付From.Visible = True
                        lbl26入荷日付.Enabled = True
                        lbl26入荷日付NmFrom.Enabled = True
                        txt26入荷日付From.Enabled = True
                        'ToTextフラグ
                        If gudt項目Data(intCnt1).mintToTxtFlag = 1 Then
                            ' The To side appears only with flag 1.
                            lbl26入荷日付NmTo.Visible = True
                            lbl26入荷日付から.Visible = True
                            txt26入荷日付To.Visible = True
                            lbl26入荷日付NmTo.Enabled = True
                            lbl26入荷日付から.Enabled = True
                            txt26入荷日付To.Enabled = True
                        End If

                        'Noteフラグ
                        If gudt項目Data(intCnt1).mintNoteFlag = 1 Then
                            lbl26入荷日付Note.Visible = True
                            lbl26入荷日付Note.Enabled = True
                            lbl26入荷日付Note.Text = gudt項目Data(intCnt1).mstrNoteContents
                            ' Under a note, the name labels are hidden and disabled.
                            lbl26入荷日付NmFrom.Visible = False
                            lbl26入荷日付NmFrom.Enabled = False
                            lbl26入荷日付NmTo.Visible = False
                            lbl26入荷日付NmTo.Enabled = False
                        End If

                        'テキストフォーマット
                        txt26入荷日付From.NnsMaxByte = gudt項目Data(intCnt1).mintNnsMaxByte
                        txt26入荷日付To.NnsMaxByte = gudt項目Data(intCnt1).mintNnsMaxByte
                        txt26入荷日付From.MaxLength = gudt項目Data(intCnt1).mintNnsMaxByte
                        txt26入荷日付To.MaxLength = gudt項目Data(intCnt1).mintNnsMaxByte

                        'テキストにcmbとtxtのindexをセット
                        txt26入荷日付From.Tag = C_入荷日付
                        ' Both boxes carry C_入荷日付.
                        txt26入荷日付To.Tag = C_入荷日付

                        'Y座標制限用（一番上のYと一番下のY）
                        If intStartLine > txt26入荷日付From.Top Then
                            intStartLine = txt26入荷日付From.Top
                        End If
                        If intEndLine < txt26入荷日付From.Top + txt26入荷日付From.Height Then
                            ' The range check runs even though no text was written, so this row
                            ' still shapes the header.
                            intEndLine = txt26入荷日付From.Top + txt26入荷日付From.Height
                        End If

                    End If

                ' This row writes no initial text either, so its boxes keep what they held before.
                Case C_発注日付
                    '項目
                    If gudt項目Data(intCnt1).mintFlag = 1 Then

                        '位置をセット
                        lbl27発注日付.Left = gudt項目Data(intCnt1).mintPosX
                        ' Placement uses the same offsets as the other rows without combos.
                        txt27発注日付From.Left = gudt項目Data(intCnt1).mintPosX + C_Left_FrTx
                        lbl27発注日付から.Left = gudt項目Data(intCnt1).mintPosX + C_Left_Kara
                        txt27発注日付To.Left = gudt項目Data(intCnt1).mintPosX + C_Left_ToTx

                        lbl27発注日付.Top = gudt項目Data(intCnt1).mintPosY
                        txt27発注日付From.Top = gudt項目Data(intCnt1).mintPosY
                        lbl27発注日付から.Top = gudt項目Data(intCnt1).mintPosY
                        txt27発注日付To.Top = gudt項目Data(intCnt1).mintPosY

                        lbl27発注日付NmFrom.Left = gudt項目Data(intCnt1).mintPosX + C_Left_FrNm
                        lbl27発注日付NmTo.Left = gudt項目Data(intCnt1).mintPosX + C_Left_ToNm
                        lbl27発注日付Note.Left = gudt項目Data(intCnt1).mintPosX + C_Left_FrTx

                        lbl27発注日付NmFrom.Top = gudt項目Data(intCnt1).mintPosY
                        lbl27発注日付NmTo.Top = gudt項目Data(intCnt1).mintPosY
                        lbl27発注日付Note.Top = gudt項目Data(intCnt1).mintPosY + C_Top_Note

                        ' Same claim rule as the date row.
                        If gudt項目Data(intCnt1).mintIndex = 1 Then
                            mTxtBox = txt27発注日付From
                        ElseIf gudt項目Data(intCnt1).mintIndex = 3 Then
                            If (gintIni店舗 = 99999 Or gintIni店舗 = 0) = False Then
                                mTxtBox = txt27発注日付From
                            End If
                        End If

                        'タブインデックス
                        txt27発注日付From.TabIndex = gudt項目Data(intCnt1).mintIndex
                        txt27発注日付From.TabStop = CBool(gudt項目Data(intCnt1).mintTabStop)
                        ' Example: mintIndex 53 gives 53 to the From box and 54 to the To box.
                        txt27発注日付To.TabIndex = gudt項目Data(intCnt1).mintIndex + 1
                        txt27発注日付To.TabStop = CBool(gudt項目Data(intCnt1).mintTabStop)

                        '項目名
                        lbl27発注日付.Text = gudt項目Data(intCnt1).mstrName

                        '項目Fromから名称台帳を表示／非表示
                        lbl27発注日付.Visible = True
                        lbl27発注日付NmFrom.Visible = True
                        txt27発注日付From.Visible = True
                        lbl27発注日付.Enabled = True
                        lbl27発注日付NmFrom.Enabled = True
                        txt27発注日付From.Enabled = True
                        'ToTextフラグ
                        If gudt項目Data(intCnt1).mintToTxtFlag = 1 Then
                            ' The To side is shown only with flag 1.
                            lbl27発注日付NmTo.Visible = True
                            lbl27発注日付から.Visible = True
                            txt27発注日付To.Visible = True
                            lbl27発注日付NmTo.Enabled = True
                            lbl27発注日付から.Enabled = True
                            txt27発注日付To.Enabled = True
                        End If

                        'Noteフラグ
                        If gudt項目Data(intCnt1).mintNoteFlag = 1 Then
                            lbl27発注日付Note.Visible = True
                            lbl27発注日付Note.Enabled = True
                            lbl27発注日付Note.Text = gudt項目Data(intCnt1).mstrNoteContents
                            ' Under a note, the name labels are hidden and disabled.
                            lbl27発注日付NmFrom.Visible = False
                            lbl27発注日付NmFrom.Enabled = False
                            lbl27発注日付NmTo.Visible = False
                            lbl27発注日付NmTo.Enabled = False
                        End If

                        'テキストフォーマット
                        txt27発注日付From.NnsMaxByte = gudt項目Data(intCnt1).mintNnsMaxByte
                        txt27発注日付To.NnsMaxByte = gudt項目Data(intCnt1).mintNnsMaxByte
                        txt27発注日付From.MaxLength = gudt項目Data(intCnt1).mintNnsMaxByte
                        txt27発注日付To.MaxLength = gudt項目Data(intCnt1).mintNnsMaxByte

                        'テキストにcmbとtxtのindexをセット
                        txt27発注日付From.Tag = C_発注日付
                        ' Both boxes carry C_発注日付.
                        txt27発注日付To.Tag = C_発注日付

                        'Y座標制限用（一番上のYと一番下のY）
                        If intStartLine > txt27発注日付From.Top Then
                            intStartLine = txt27発注日付From.Top
                        End If
                        If intEndLine < txt27発注日付From.Top + txt27発注日付From.Height Then
                            ' Example: Top 420 with Height 22 gives a bottom of 442.
                            intEndLine = txt27発注日付From.Top + txt27発注日付From.Height
                        End If

                    End If

                ' Row 28 differs from the others by widening its From box below.
                Case C_ダミー1
                    ' Like the ダミー2 and ダミー3 rows, this row writes no starting text, so its boxes
                    ' keep what they held before.
                    If gudt項目Data(intCnt1).mintFlag = 1 Then

                        '位置をセット
                        lbl28ダミー1.Left = gudt項目Data(intCnt1).mintPosX
                        txt28ダミー1From.Left = gudt項目Data(intCnt1).mintPosX + C_Left_FrTx
                        lbl28ダミー1NmFrom.Left = gudt項目Data(intCnt1).mintPosX + C_Left_FrNm
                        lbl28ダミー1から.Left = gudt項目Data(intCnt1).mintPosX + C_Left_Kara
                        txt28ダミー1To.Left = gudt項目Data(intCnt1).mintPosX + C_Left_ToTx

                        lbl28ダミー1NmTo.Left = gudt項目Data(intCnt1).mintPosX + C_Left_ToNm
                        lbl28ダミー1Note.Left = gudt項目Data(intCnt1).mintPosX + C_Left_FrTx

                        ' The width is 305 plus the から label's current width. Example: a から label
                        ' 20 wide gives a From box 325 wide. This block sets only the label's Left
                        ' and Top, so its width is read as it already stands.
                        txt28ダミー1From.Width = 305 + lbl28ダミー1から.Width

                        lbl28ダミー1.Top = gudt項目Data(intCnt1).mintPosY
                        txt28ダミー1From.Top = gudt項目Data(intCnt1).mintPosY
                        lbl28ダミー1NmFrom.Top = gudt項目Data(intCnt1).mintPosY
                        lbl28ダミー1から.Top = gudt項目Data(intCnt1).mintPosY
                        txt28ダミー1To.Top = gudt項目Data(intCnt1).mintPosY
                        lbl28ダミー1NmTo.Top = gudt項目Data(intCnt1).mintPosY
                        lbl28ダミー1Note.Top = gudt項目Data(intCnt1).mintPosY + C_Top_Note

                        ' Same claim rule as the date row.
                        If gudt項目Data(intCnt1).mintIndex = 1 Then
                            mTxtBox = txt28ダミー1From
                        ElseIf gudt項目Data(intCnt1).mintIndex = 3 Then
                            If (gintIni店舗 = 99999 Or gintIni店舗 = 0) = False Then
                                mTxtBox = txt28ダミー1From
                            End If
                        End If
                        'タブインデックス
                        txt28ダミー1From.TabIndex = gudt項目Data(intCnt1).mintIndex
                        txt28ダミー1From.TabStop = CBool(gudt項目Data(intCnt1).mintTabStop)
                        ' Example: mintIndex 55 gives 55 to the From box and 56 to the To box.
                        txt28ダミー1To.TabIndex = gudt項目Data(intCnt1).mintIndex + 1
                        txt28ダミー1To.TabStop = CBool(gudt項目Data(intCnt1).mintTabStop)

                        '項目名
                        lbl28ダミー1.Text = gudt項目Data(intCnt1).mstrName

                        '項目Fromから名称台帳を表示／非表示
                        lbl28ダミー1.Visible = True
                        txt28ダミー1From.Visible = True
                        lbl28ダミー1NmFrom.Visible = True
                        lbl28ダミー1.Enabled = True
                        txt28ダミー1From.Enabled = True
                        lbl28ダミー1NmFrom.Enabled = True
                        'ToTextフラグ
                        If gudt項目Data(intCnt1).mintToTxtFlag = 1 Then
                            ' Flag 1 shows the から label, To box and To name label together.
                            lbl28ダミー1から.Visible = True
                            txt28ダミー1To.Visible = True
                            lbl28ダミー1NmTo.Visible = True
                            lbl28ダミー1から.Enabled = True
                            txt28ダミー1To.Enabled = True
                            lbl28ダミー1NmTo.Enabled = True
                        End If

                        'Noteフラグ
                        If gudt項目Data(intCnt1).mintNoteFlag = 1 Then
                            ' With a note, row 28 hides only its name labels.
                            lbl28ダミー1Note.Visible = True
                            lbl28ダミー1Note.Enabled = True
                            lbl28ダミー1Note.Text = gudt項目Data(intCnt1).mstrNoteContents
                            lbl28ダミー1NmFrom.Visible = False
                            lbl28ダミー1NmFrom.Enabled = False
                            lbl28ダミー1NmTo.Visible = False
                            lbl28ダミー1NmTo.Enabled = False
                        End If

                        'テキストフォーマット
                        txt28ダミー1From.NnsMaxByte = gudt項目Data(intCnt1).mintNnsMaxByte
                        txt28ダミー1To.NnsMaxByte = gudt項目Data(intCnt1).mintNnsMaxByte
                        ' The wider From box keeps the same character cap as the To box, because
                        ' both read mintNnsMaxByte.
                        txt28ダミー1From.MaxLength = gudt項目Data(intCnt1).mintNnsMaxByte
                        txt28ダミー1To.MaxLength = gudt項目Data(intCnt1).mintNnsMaxByte

                        'テキストにcmbとtxtのindexをセット
                        txt28ダミー1From.Tag = C_ダミー1
                        ' Both boxes carry C_ダミー1.
                        txt28ダミー1To.Tag = C_ダミー1

                        'Y座標制限用（一番上のYと一番下のY）
                        If intStartLine > txt28ダミー1From.Top Then
                            intStartLine = txt28ダミー1From.Top
                        End If
                        If intEndLine < txt28ダミー1From.Top + txt28ダミー1From.Height Then
                            ' The range check reads the From box's Height, not its Width, so
                            ' widening the box does not change the header.
                            intEndLine = txt28ダミー1From.Top + txt28ダミー1From.Height
                        End If

                    End If

                ' Same layout as row 11, with Tag C_ダミー2 and no initial text.
                Case C_ダミー2
                    '項目
                    If gudt項目Data(intCnt1).mintFlag = 1 Then

                        '位置をセット
                        lbl29ダミー2.Left = gudt項目Data(intCnt1).mintPosX
                        ' Placement uses the same offsets as the other rows without combos.
                        txt29ダミー2From.Left = gudt項目Data(intCnt1).mintPosX + C_Left_FrTx
                        lbl29ダミー2から.Left = gudt項目Data(intCnt1).mintPosX + C_Left_Kara
                        txt29ダミー2To.Left = gudt項目Data(intCnt1).mintPosX + C_Left_ToTx

                        lbl29ダミー2.Top = gudt項目Data(intCnt1).mintPosY
                        txt29ダミー2From.Top = gudt項目Data(intCnt1).mintPosY
                        lbl29ダミー2から.Top = gudt項目Data(intCnt1).mintPosY
                        txt29ダミー2To.Top = gudt項目Data(intCnt1).mintPosY

                        lbl29ダミー2NmFrom.Left = gudt項目Data(intCnt1).mintPosX + C_Left_FrNm
                        lbl29ダミー2NmTo.Left = gudt項目Data(intCnt1).mintPosX + C_Left_ToNm
                        lbl29ダミー2Note.Left = gudt項目Data(intCnt1).mintPosX + C_Left_FrTx

                        lbl29ダミー2NmFrom.Top = gudt項目Data(intCnt1).mintPosY
                        lbl29ダミー2NmTo.Top = gudt項目Data(intCnt1).mintPosY
                        lbl29ダミー2Note.Top = gudt項目Data(intCnt1).mintPosY + C_Top_Note

                        ' Same claim rule as the date row.
                        If gudt項目Data(intCnt1).mintIndex = 1 Then
                            mTxtBox = txt29ダミー2From
                        ElseIf gudt項目Data(intCnt1).mintIndex = 3 Then
                            If (gintIni店舗 = 99999 Or gintIni店舗 = 0) = False Then
                                mTxtBox = txt29ダミー2From
                            End If
                        End If

                        'タブインデックス
                        txt29ダミー2From.TabIndex = gudt項目Data(intCnt1).mintIndex
                        txt29ダミー2From.TabStop = CBool(gudt項目Data(intCnt1).mintTabStop)
                        ' Example: mintIndex 57 gives 57 to the From box and 58 to the To box.
                        txt29ダミー2To.TabIndex = gudt項目Data(intCnt1).mintIndex + 1
                        txt29ダミー2To.TabStop = CBool(gudt項目Data(intCnt1).mintTabStop)

                        '項目名
                        lbl29ダミー2.Text = gudt項目Data(intCnt1).mstrName

                        '項目Fromから名称台帳を表示／非表示
                        lbl29ダミー2.Visible = True
                        lbl29ダミー2NmFrom.Visible = True
                        txt29ダミー2From.Visible = True
                        lbl29ダミー2.Enabled = True
                        lbl29ダミー2NmFrom.Enabled = True
                        txt29ダミー2From.Enabled = True
                        'ToTextフラグ
                        If gudt項目Data(intCnt1).mintToTxtFlag = 1 Then
                            ' The To side appears only with flag 1.
                            lbl29ダミー2NmTo.Visible = True
                            lbl29ダミー2から.Visible = True
                            txt29ダミー2To.Visible = True
                            lbl29ダミー2NmTo.Enabled = True
                            lbl29ダミー2から.Enabled = True
                            txt29ダミー2To.Enabled = True
                        End If

                        'Noteフラグ
                        If gudt項目Data(intCnt1).mintNoteFlag = 1 Then
                            lbl29ダミー2Note.Visible = True
                            lbl29ダミー2Note.Enabled = True
                            lbl29ダミー2Note.Text = gudt項目Data(intCnt1).mstrNoteContents
                            ' Under a note, the name labels are hidden and disabled.
                            lbl29ダミー2NmFrom.Visible = False
                            lbl29ダミー2NmFrom.Enabled = False
                            lbl29ダミー2NmTo.Visible = False
                            lbl29ダミー2NmTo.Enabled = False
                        End If

                        'テキストフォーマット
                        txt29ダミー2From.NnsMaxByte = gudt項目Data(intCnt1).mintNnsMaxByte
                        txt29ダミー2To.NnsMaxByte = gudt項目Data(intCnt1).mintNnsMaxByte
                        txt29ダミー2From.MaxLength = gudt項目Data(intCnt1).mintNnsMaxByte
                        txt29ダミー2To.MaxLength = gudt項目Data(intCnt1).mintNnsMaxByte

                        'テキストにcmbとtxtのindexをセット
                        txt29ダミー2From.Tag = C_ダミー2
                        ' Both boxes carry C_ダミー2.
                        txt29ダミー2To.Tag = C_ダミー2

                        'Y座標制限用（一番上のYと一番下のY）
                        If intStartLine > txt29ダミー2From.Top Then
                            intStartLine = txt29ダミー2From.Top
                        End If
                        If intEndLine < txt29ダミー2From.Top + txt29ダミー2From.Height Then
                            ' Example: Top 480 with Height 22 gives a bottom of 502.
                            intEndLine = txt29ダミー2From.Top + txt29ダミー2From.Height
                        End If

                    End If

                ' Same layout as row 11, with no initial text.
                Case C_ダミー3
                    ' C_ダミー3 is also the loop's upper bound, so this block runs in the final pass.
                    ' Any mTxtBox claim it makes cannot be replaced by another text row.
                    If gudt項目Data(intCnt1).mintFlag = 1 Then

                        '位置をセット
                        lbl30ダミー3.Left = gudt項目Data(intCnt1).mintPosX
                        txt30ダミー3From.Left = gudt項目Data(intCnt1).mintPosX + C_Left_FrTx
                        lbl30ダミー3から.Left = gudt項目Data(intCnt1).mintPosX + C_Left_Kara
                        txt30ダミー3To.Left = gudt項目Data(intCnt1).mintPosX + C_Left_ToTx

                        lbl30ダミー3.Top = gudt項目Data(intCnt1).mintPosY
                        txt30ダミー3From.Top = gudt項目Data(intCnt1).mintPosY
                        lbl30ダミー3から.Top = gudt項目Data(intCnt1).mintPosY
                        txt30ダミー3To.Top = gudt項目Data(intCnt1).mintPosY

                        lbl30ダミー3NmFrom.Left = gudt項目Data(intCnt1).mintPosX + C_Left_FrNm
                        lbl30ダミー3NmTo.Left = gudt項目Data(intCnt1).mintPosX + C_Left_ToNm
                        lbl30ダミー3Note.Left = gudt項目Data(intCnt1).mintPosX + C_Left_FrTx

                        lbl30ダミー3NmFrom.Top = gudt項目Data(intCnt1).mintPosY
                        lbl30ダミー3NmTo.Top = gudt項目Data(intCnt1).mintPosY
                        lbl30ダミー3Note.Top = gudt項目Data(intCnt1).mintPosY + C_Top_Note

                        ' Same claim rule as the date row. Because this is the last pass, a
                        ' qualifying claim here is the one that remains.
                        If gudt項目Data(intCnt1).mintIndex = 1 Then
                            mTxtBox = txt30ダミー3From
                        ElseIf gudt項目Data(intCnt1).mintIndex = 3 Then
                            If (gintIni店舗 = 99999 Or gintIni店舗 = 0) = False Then
                                mTxtBox = txt30ダミー3From
                            End If
                        End If

                        'タブインデックス
                        txt30ダミー3From.TabIndex = gudt項目Data(intCnt1).mintIndex
                        txt30ダミー3From.TabStop = CBool(gudt項目Data(intCnt1).mintTabStop)
                        ' Example: mintIndex 59 gives 59 to the From box and 60 to the To box.
                        txt30ダミー3To.TabIndex = gudt項目Data(intCnt1).mintIndex + 1
                        txt30ダミー3To.TabStop = CBool(gudt項目Data(intCnt1).mintTabStop)

                        '項目名
                        lbl30ダミー3.Text = gudt項目Data(intCnt1).mstrName

                        '項目Fromから名称台帳を表示／非表示
                        lbl30ダミー3.Visible = True
                        lbl30ダミー3NmFrom.Visible = True
                        txt30ダミー3From.Visible = True
                        lbl30ダミー3.Enabled = True
                        lbl30ダミー3NmFrom.Enabled = True
                        txt30ダミー3From.Enabled = True
                        'ToTextフラグ
                        If gudt項目Data(intCnt1).mintToTxtFlag = 1 Then
                            ' The To side is shown only with flag 1.
                            lbl30ダミー3NmTo.Visible = True
                            lbl30ダミー3から.Visible = True
                            txt30ダミー3To.Visible = True
                            lbl30ダミー3NmTo.Enabled = True
                            lbl30ダミー3から.Enabled = True
                            txt30ダミー3To.Enabled = True
                        End If

                        'Noteフラグ
                        If gudt項目Data(intCnt1).mintNoteFlag = 1 Then
                            ' With a note, row 30 hides only its name labels.
                            lbl30ダミー3Note.Visible = True
                            lbl30ダミー3Note.Enabled = True
                            lbl30ダミー3Note.Text = gudt項目Data(intCnt1).mstrNoteContents
                            lbl30ダミー3NmFrom.Visible = False
                            lbl30ダミー3NmFrom.Enabled = False
                            lbl30ダミー3NmTo.Visible = False
                            lbl30ダミー3NmTo.Enabled = False
                        End If

                        'テキストフォーマット
                        txt30ダミー3From.NnsMaxByte = gudt項目Data(intCnt1).mintNnsMaxByte
                        txt30ダミー3To.NnsMaxByte = gudt項目Data(intCnt1).mintNnsMaxByte
                        txt30ダミー3From.MaxLength = gudt項目Data(intCnt1).mintNnsMaxByte
                        txt30ダミー3To.MaxLength = gudt項目Data(intCnt1).mintNnsMaxByte

                        'テキストにcmbとtxtのindexをセット
                        txt30ダミー3From.Tag = C_ダミー3
                        ' Both boxes carry C_ダミー3.
                        txt30ダミー3To.Tag = C_ダミー3

                        'Y座標制限用（一番上のYと一番下のY）
                        If intStartLine > txt30ダミー3From.Top Then
                            intStartLine = txt30ダミー3From.Top
                        End If
                        If intEndLine < txt30ダミー3From.Top + txt30ダミー3From.Height Then
                            ' This is the last text-row update to the bottom mark; only the radio
                            ' groups below can still move either mark.
                            intEndLine = txt30ダミー3From.Top + txt30ダミー3From.Height
                        End If

                    End If

            End Select
        Next
        'ラジオボタン取得用変数
        Dim intCnt3 As Integer

        ' The radio groups are counted in the same header range as the text rows, so a group
        ' placed lowest sets the header height.
        For intCnt3 = 1 To 2

            ' intCnt3 takes only 1 and 2. A group is handled only when C_ラジオボタン1 or C_ラジオボタン2
            ' equals one of those, and gudtラジオボタン項目Data is read only inside a matching Case.
            Select Case intCnt3

                ' Group 1 turns the box on, shows it and titles it from mstrGbxNm before it
                ' handles its buttons.
                Case C_ラジオボタン1

                    '項目
                    If gudtラジオボタン項目Data(intCnt3).mintFlag = 1 Then
                        ' Like the text rows, a group whose flag is not 1 is left as it was and is
                        ' not counted in the header range.
                        gbxMain1.Enabled = True
                        gbxMain1.Visible = True
                        gbxMain1.Text = gudtラジオボタン項目Data(intCnt3).mstrGbxNm
                        ' The first button is checked before the flags decide which buttons are
                        ' shown. The checked state does not depend on mintRbnFlag1.
                        rbn1_1.Checked = True
                        'ラジオ①
                        If gudtラジオボタン項目Data(intCnt3).mintRbnFlag1 = 1 Then
                            ' Each button shows only when its own flag is 1. Buttons with other
                            ' flag values keep their earlier text and visibility.
                            rbn1_1.Text = gudtラジオボタン項目Data(intCnt3).mstrRbnNm1
                            ' A button whose flag is 1 gets its caption, Enabled and Visible
                            ' together, so any button this code shows is also enabled.
                            rbn1_1.Enabled = True
                            rbn1_1.Visible = True
                        End If
                        'ラジオ②
                        If gudtラジオボタン項目Data(intCnt3).mintRbnFlag2 = 1 Then
                            ' The four button flags are tested one by one, so any mix can be
                            ' shown. Example: flags 1, 0, 1, 0 show the first and third buttons
                            ' and leave the second and fourth as they were.
                            rbn2_1.Text = gudtラジオボタン項目Data(intCnt3).mstrRbnNm2
                            rbn2_1.Enabled = True
                            rbn2_1.Visible = True
                        End If
                        'ラジオ③
                        If gudtラジオボタン項目Data(intCnt3).mintRbnFlag3 = 1 Then
                            rbn3_1.Text = gudtラジオボタン項目Data(intCnt3).mstrRbnNm3
                            rbn3_1.Enabled = True
                            rbn3_1.Visible = True
                        End If
                        ' The fourth button follows the same rule with mintRbnFlag4 and
                        ' mstrRbnNm4.
                        If gudtラジオボタン項目Data(intCnt3).mintRbnFlag4 = 1 Then
                            rbn4_1.Text = gudtラジオボタン項目Data(intCnt3).mstrRbnNm4
                            rbn4_1.Enabled = True
                            rbn4_1.Visible = True
                        End If

                        ' SetBounds must come before the range check below, which reads Top and Height.
                        gbxMain1.SetBounds(gudtラジオボタン項目Data(intCnt3).mintLocationX, gudtラジオボタン項目Data(intCnt3).mintLocationY, gudtラジオボタン項目Data(intCnt3).mintSizeWidth, gudtラジオボタン項目Data(intCnt3).mintSizeHeight)

                        'Y座標制限用（一番上のYと一番下のY）
                        If intStartLine > gbxMain1.Top Then
                            ' Example: a group at LocationY 10 lowers intStartLine to 10 when
                            ' every text row sits lower. If nothing reaches below 70, a height of
                            ' 60 sets intEndLine to 70.
                            intStartLine = gbxMain1.Top
                        End If
                        If intEndLine < gbxMain1.Top + gbxMain1.Height Then
                            intEndLine = gbxMain1.Top + gbxMain1.Height
                        End If

                    End If

                ' Group 2 repeats group 1's steps for gbxMain2 and the rbn1_2 to rbn4_2 buttons,
                ' with its own flag, captions and bounds from index 2.
                Case C_ラジオボタン2

                    '項目
                    If gudtラジオボタン項目Data(intCnt3).mintFlag = 1 Then

                        ' Text, Visible and Enabled are set in a different order than for
                        ' gbxMain1. The three properties are independent, so the result is the
                        ' same.
                        gbxMain2.Text = gudtラジオボタン項目Data(intCnt3).mstrGbxNm
                        gbxMain2.Visible = True
                        gbxMain2.Enabled = True

                        ' As in group 1, the first button is checked regardless of its flag.
                        rbn1_2.Checked = True
                        'ラジオ①
                        If gudtラジオボタン項目Data(intCnt3).mintRbnFlag1 = 1 Then
                            ' Each button of group 2 is shown only when its own flag is exactly 1.
                            ' Buttons with other flag values keep their earlier caption and state.
                            rbn1_2.Text = gudtラジオボタン項目Data(intCnt3).mstrRbnNm1
                            rbn1_2.Enabled = True
                            rbn1_2.Visible = True
                        End If
                        'ラジオ②
                        If gudtラジオボタン項目Data(intCnt3).mintRbnFlag2 = 1 Then
                            rbn2_2.Text = gudtラジオボタン項目Data(intCnt3).mstrRbnNm2
                            rbn2_2.Enabled = True
                            rbn2_2.Visible = True
                        End If
                        'ラジオ③
                        If gudtラジオボタン項目Data(intCnt3).mintRbnFlag3 = 1 Then
                            ' The third button follows the same rule with mintRbnFlag3 and
                            ' mstrRbnNm3.
                            rbn3_2.Text = gudtラジオボタン項目Data(intCnt3).mstrRbnNm3
                            rbn3_2.Enabled = True
                            rbn3_2.Visible = True
                        End If

                        If gudtラジオボタン項目Data(intCnt3).mintRbnFlag4 = 1 Then
                            ' The fourth button follows the same rule with mintRbnFlag4 and
                            ' mstrRbnNm4.
                            rbn4_2.Text = gudtラジオボタン項目Data(intCnt3).mstrRbnNm4
                            rbn4_2.Enabled = True
                            rbn4_2.Visible = True
                        End If

                        ' Group 2's bounds also come from configuration, so the two groups can be
                        ' placed anywhere, including over a text row.
                        gbxMain2.SetBounds(gudtラジオボタン項目Data(intCnt3).mintLocationX, gudtラジオボタン項目Data(intCnt3).mintLocationY, gudtラジオボタン項目Data(intCnt3).mintSizeWidth, gudtラジオボタン項目Data(intCnt3).mintSizeHeight)

                        'Y座標制限用（一番上のYと一番下のY）
                        If intStartLine > gbxMain2.Top Then
                            ' SetBounds has already set gbxMain2's Top and Height, so these checks
                            ' read the configured bounds.
                            intStartLine = gbxMain2.Top
                        End If
                        If intEndLine < gbxMain2.Top + gbxMain2.Height Then
                            ' This is the last change to the marks before the highest top is added
                            ' to the lowest bottom. Any control meant to count toward the header
                            ' height must be checked before this point. If no row or group had
                            ' flag 1, the marks are still 780 and 0, giving a header height of 780
                            ' + 0 + 2 = 782.
                            intEndLine = gbxMain2.Top + gbxMain2.Height
                        End If

                    End If
            End Select

        Next

        'ヘッダの高さを設定する
        intEndLine = intEndLine + intStartLine
        ' The line above adds the highest top to the lowest bottom, so the header height is lowest
        ' bottom plus highest top plus 2. The gap left under the last row therefore equals the gap
        ' above the first row. Example: the first row has Top 8 and the lowest box has Top 98 and
        ' Height 22, so the bottom is 120 and the height is 120 + 8 + 2 = 130.
        pnlHead.Height = intEndLine + 2

        ' dgvBody starts 5 below the header and must be placed after the header height is final,
        ' because its Top is read from pnlHead.Height.
        dgvBody.Top = pnlHead.Top + pnlHead.Height + 5
        ' dgvBody fills the space down to 5 above lblMemo1, so it shrinks as the header grows. A
        ' header reaching lblMemo1.Top - 5 leaves no room for the grid.
        dgvBody.Height = lblMemo1.Top - dgvBody.Top - 5

    End Sub 'sub画面項目セット処理

End Class
