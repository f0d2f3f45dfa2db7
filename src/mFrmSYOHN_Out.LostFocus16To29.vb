Option Strict Off
Option Explicit On

Partial Public Class mFrmSYOHN_Out
	Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' LostFocus of the shelf To field. An empty field gets its default, then From is checked
    ''' against To. Only the To handler of each pair does this check, so changing From alone gives
    ''' no warning until To loses focus again.
    ''' </summary>
    Private Sub txt16棚番号To_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt16棚番号To.LostFocus
        ' Cleared on every entry and set to True only when this handler sends focus back, so it
        ' reflects the last field that lost focus.
        mblnERR_On = False
        ' Every handler overwrites the shared field mconCONTROL with the form's active control at
        ' the moment its LostFocus runs, so the field holds only the value from the latest
        ' handler.
        mconCONTROL = Me.ActiveControl
        ' mblnChk_Cancel works as a one-shot skip. Every path reaches EventExitSub, which clears
        ' it, so it suppresses only the next LostFocus.
        If mblnChk_Cancel Or txt16棚番号To.NnsErrValue Then
            ' The jump skips both the default fill and the range check, so a field flagged by
            ' NnsErrValue keeps its text and any message already on display stays as it is.
            GoTo EventExitSub
        End If
        ' In Visual Basic a String compared with Nothing is equal to the empty string too, so both
        ' an unset field and a cleared field take this branch.
        If txt16棚番号To.Text = Nothing Then
            ' The stored default is written into the field, and focus stays here so the user sees
            ' the filled value.
            txt16棚番号To.Text = gudt項目Data(C_棚番号).mlngInitTo
            txt16棚番号To.Focus()
            ' The flag is raised even though the field was only defaulted, so a defaulted field
            ' counts as an error in mblnERR_On until the next LostFocus clears it.
            mblnERR_On = True
        End If
        ' Compares the values as numbers, so 9 to 10 is a valid range.
        If Val(txt16棚番号From.Text) > Val(txt16棚番号To.Text) Then
            ' The message text is replaced only when the lookup returns True. Otherwise the text
            ' already held in mcntFPstrMsg is shown.
            If gobjCommDB.FncGET_MSG(16, 16) Then CntFP.mcntFPstrMsg = gobjCommDB.mstrMsg_1
            ' Example: From "12" and To "5" give 12 > 5 and reach this branch. An empty From
            ' counts as 0 under Val, so it never fails the check.
            Call CntFP.cntsubFP_Disp(5)
            txt16棚番号To.Focus()
            mblnERR_On = True
        Else
            ' An in-range pair clears the message through the same display call that shows it.
            CntFP.mcntFPstrMsg = ""
            ' The display call gets the same argument as in the error branch. Only the text placed
            ' in mcntFPstrMsg differs between the two calls.
            Call CntFP.cntsubFP_Disp(5)
        End If
EventExitSub:
        mblnChk_Cancel = False
    End Sub

    ''' <summary>
    ''' From handlers only fill an empty field with its default. The range check belongs to the
    ''' matching To handler.
    ''' </summary>
    Private Sub txt17端末番号From_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt17端末番号From.LostFocus
        mblnERR_On = False
        ' Every From handler stores the active control in mconCONTROL in the same way as the To
        ' handlers, so whichever field lost focus last decides its value.
        mconCONTROL = Me.ActiveControl
        If mblnChk_Cancel Or txt17端末番号From.NnsErrValue Then
            GoTo EventExitSub
        End If
        If txt17端末番号From.Text = Nothing Then
            ' The From default is mlngInitFrom of the same gudt項目Data entry, indexed by C_端末番号,
            ' whose mlngInitTo fills the To field. Option Strict Off lets the value go into Text
            ' without an explicit conversion.
            txt17端末番号From.Text = gudt項目Data(C_端末番号).mlngInitFrom
            ' Focus is requested again after the fill, so the user stays on the From field and
            ' sees the default before moving on.
            txt17端末番号From.Focus()
            mblnERR_On = True
        End If
EventExitSub:
        mblnChk_Cancel = False
    End Sub

    ''' <summary>
    ''' Terminal To field. It runs the same steps as the shelf To handler: a cancel or control error
    ''' skips everything, an empty field takes mlngInitTo, and then From and To are compared as
    ''' numbers.
    ''' </summary>
    Private Sub txt17端末番号To_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt17端末番号To.LostFocus
        mblnERR_On = False
        mconCONTROL = Me.ActiveControl
        If mblnChk_Cancel Or txt17端末番号To.NnsErrValue Then
            GoTo EventExitSub
        End If
        If txt17端末番号To.Text = Nothing Then
            txt17端末番号To.Text = gudt項目Data(C_端末番号).mlngInitTo
            txt17端末番号To.Focus()
            mblnERR_On = True
        End If
        ' Example: From "100" with an empty To. To first receives its stored default, so the
        ' comparison uses that default and not the empty text.
        If Val(txt17端末番号From.Text) > Val(txt17端末番号To.Text) Then
            If gobjCommDB.FncGET_MSG(16, 16) Then CntFP.mcntFPstrMsg = gobjCommDB.mstrMsg_1
            Call CntFP.cntsubFP_Disp(5)
            txt17端末番号To.Focus()
            mblnERR_On = True
        Else
            ' All pairs share mcntFPstrMsg, so a warning left by another pair's To handler is
            ' wiped once this pair is found in order.
            CntFP.mcntFPstrMsg = ""
            Call CntFP.cntsubFP_Disp(5)
        End If
EventExitSub:
        mblnChk_Cancel = False
    End Sub

    ''' <summary>
    ''' Classification From field. It only fills an empty field with mlngInitFrom from the C_区分
    ''' entry and resets the flags.
    ''' </summary>
    Private Sub txt18区分From_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt18区分From.LostFocus
        mblnERR_On = False
        mconCONTROL = Me.ActiveControl
        If mblnChk_Cancel Or txt18区分From.NnsErrValue Then
            GoTo EventExitSub
        End If
        If txt18区分From.Text = Nothing Then
            ' The default goes in before any validation, and the field keeps it even if the user
            ' then moves on without a range check.
            txt18区分From.Text = gudt項目Data(C_区分).mlngInitFrom
            txt18区分From.Focus()
            mblnERR_On = True
        End If
EventExitSub:
        mblnChk_Cancel = False
    End Sub

    ''' <summary>
    ''' Classification To field. It follows the terminal To steps, using the C_区分 entry for its
    ''' default.
    ''' </summary>
    Private Sub txt18区分To_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt18区分To.LostFocus
        mblnERR_On = False
        mconCONTROL = Me.ActiveControl
        If mblnChk_Cancel Or txt18区分To.NnsErrValue Then
            GoTo EventExitSub
        End If
        If txt18区分To.Text = Nothing Then
            txt18区分To.Text = gudt項目Data(C_区分).mlngInitTo
            txt18区分To.Focus()
            mblnERR_On = True
        End If
        ' Example: From "3" and To "03". Val gives 3 and 3, so the pair passes, where a text
        ' comparison would have treated them as different.
        If Val(txt18区分From.Text) > Val(txt18区分To.Text) Then
            ' Every pair's range check passes the same lookup arguments, so the same message
            ' source serves all of them. Only the focus move shows which pair failed.
            If gobjCommDB.FncGET_MSG(16, 16) Then CntFP.mcntFPstrMsg = gobjCommDB.mstrMsg_1
            Call CntFP.cntsubFP_Disp(5)
            txt18区分To.Focus()
            mblnERR_On = True
        Else
            CntFP.mcntFPstrMsg = ""
            Call CntFP.cntsubFP_Disp(5)
        End If
EventExitSub:
        mblnChk_Cancel = False
    End Sub

    ''' <summary>
    ''' Transfer classification From field. It only defaults an empty field from the C_振替区分 entry.
    ''' </summary>
    Private Sub txt19振替区分From_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt19振替区分From.LostFocus
        mblnERR_On = False
        mconCONTROL = Me.ActiveControl
        If mblnChk_Cancel Or txt19振替区分From.NnsErrValue Then
            GoTo EventExitSub
        End If
        If txt19振替区分From.Text = Nothing Then
            txt19振替区分From.Text = gudt項目Data(C_振替区分).mlngInitFrom
            txt19振替区分From.Focus()
            mblnERR_On = True
        End If
EventExitSub:
        mblnChk_Cancel = False
    End Sub

    ''' <summary>
    ''' Transfer classification To field. It defaults from mlngInitTo of the C_振替区分 entry, then
    ''' compares the pair numerically.
    ''' </summary>
    Private Sub txt19振替区分To_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt19振替区分To.LostFocus
        mblnERR_On = False
        mconCONTROL = Me.ActiveControl
        If mblnChk_Cancel Or txt19振替区分To.NnsErrValue Then
            GoTo EventExitSub
        End If
        If txt19振替区分To.Text = Nothing Then
            txt19振替区分To.Text = gudt項目Data(C_振替区分).mlngInitTo
            txt19振替区分To.Focus()
            mblnERR_On = True
        End If
        ' Val stops at the first character that cannot belong to a number. So "12A" compares as
        ' 12, and a text that starts with a letter compares as 0.
        If Val(txt19振替区分From.Text) > Val(txt19振替区分To.Text) Then
            If gobjCommDB.FncGET_MSG(16, 16) Then CntFP.mcntFPstrMsg = gobjCommDB.mstrMsg_1
            Call CntFP.cntsubFP_Disp(5)
            txt19振替区分To.Focus()
            mblnERR_On = True
        Else
            CntFP.mcntFPstrMsg = ""
            Call CntFP.cntsubFP_Disp(5)
        End If
EventExitSub:
        mblnChk_Cancel = False
    End Sub

    ''' <summary>
    ''' Slip number From field. It fills an empty field from mlngInitFrom of the C_伝票番号 entry.
    ''' </summary>
    Private Sub txt20伝票番号From_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt20伝票番号From.LostFocus
        mblnERR_On = False
        mconCONTROL = Me.ActiveControl
        If mblnChk_Cancel Or txt20伝票番号From.NnsErrValue Then
            GoTo EventExitSub
        End If
        If txt20伝票番号From.Text = Nothing Then
            txt20伝票番号From.Text = gudt項目Data(C_伝票番号).mlngInitFrom
            txt20伝票番号From.Focus()
            mblnERR_On = True
        End If
EventExitSub:
        mblnChk_Cancel = False
    End Sub

    ''' <summary>
    ''' Slip number To field. It takes the same steps as the other numeric To handlers.
    ''' </summary>
    Private Sub txt20伝票番号To_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt20伝票番号To.LostFocus
        mblnERR_On = False
        mconCONTROL = Me.ActiveControl
        If mblnChk_Cancel Or txt20伝票番号To.NnsErrValue Then
            GoTo EventExitSub
        End If
        If txt20伝票番号To.Text = Nothing Then
            txt20伝票番号To.Text = gudt項目Data(C_伝票番号).mlngInitTo
            txt20伝票番号To.Focus()
            mblnERR_On = True
        End If
        ' Val returns a Double, so slip numbers of different lengths are ordered by value: "999"
        ' is below "1000", although the text "999" is greater.
        If Val(txt20伝票番号From.Text) > Val(txt20伝票番号To.Text) Then
            If gobjCommDB.FncGET_MSG(16, 16) Then CntFP.mcntFPstrMsg = gobjCommDB.mstrMsg_1
            Call CntFP.cntsubFP_Disp(5)
            txt20伝票番号To.Focus()
            mblnERR_On = True
        Else
            CntFP.mcntFPstrMsg = ""
            Call CntFP.cntsubFP_Disp(5)
        End If
EventExitSub:
        mblnChk_Cancel = False
    End Sub

    ''' <summary>
    ''' Special sale From field. Only the empty-field default applies here.
    ''' </summary>
    Private Sub txt21特売From_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt21特売From.LostFocus
        mblnERR_On = False
        mconCONTROL = Me.ActiveControl
        If mblnChk_Cancel Or txt21特売From.NnsErrValue Then
            GoTo EventExitSub
        End If
        If txt21特売From.Text = Nothing Then
            txt21特売From.Text = gudt項目Data(C_特売).mlngInitFrom
            txt21特売From.Focus()
            mblnERR_On = True
        End If
EventExitSub:
        mblnChk_Cancel = False
    End Sub

    ''' <summary>
    ''' Special sale To field. It defaults from the C_特売 entry, then compares with Val.
    ''' </summary>
    Private Sub txt21特売To_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt21特売To.LostFocus
        mblnERR_On = False
        mconCONTROL = Me.ActiveControl
        If mblnChk_Cancel Or txt21特売To.NnsErrValue Then
            GoTo EventExitSub
        End If
        If txt21特売To.Text = Nothing Then
            txt21特売To.Text = gudt項目Data(C_特売).mlngInitTo
            txt21特売To.Focus()
            mblnERR_On = True
        End If
        ' Example: From "5" and To "10". Val gives 5 and 10, so no warning appears, although the
        ' text "5" is greater than "10".
        If Val(txt21特売From.Text) > Val(txt21特売To.Text) Then
            If gobjCommDB.FncGET_MSG(16, 16) Then CntFP.mcntFPstrMsg = gobjCommDB.mstrMsg_1
            Call CntFP.cntsubFP_Disp(5)
            txt21特売To.Focus()
            mblnERR_On = True
        Else
            CntFP.mcntFPstrMsg = ""
            Call CntFP.cntsubFP_Disp(5)
        End If
EventExitSub:
        mblnChk_Cancel = False
    End Sub

    ''' <summary>
    ''' Consignment From field. It fills an empty field from mlngInitFrom of the C_委託 entry.
    ''' </summary>
    Private Sub txt22委託From_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt22委託From.LostFocus
        mblnERR_On = False
        mconCONTROL = Me.ActiveControl
        If mblnChk_Cancel Or txt22委託From.NnsErrValue Then
            GoTo EventExitSub
        End If
        If txt22委託From.Text = Nothing Then
            txt22委託From.Text = gudt項目Data(C_委託).mlngInitFrom
            txt22委託From.Focus()
            mblnERR_On = True
        End If
EventExitSub:
        mblnChk_Cancel = False
    End Sub

    ''' <summary>
    ''' Consignment To field. It keeps the same order: cancel check, default fill, then numeric
    ''' range check.
    ''' </summary>
    Private Sub txt22委託To_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt22委託To.LostFocus
        mblnERR_On = False
        mconCONTROL = Me.ActiveControl
        If mblnChk_Cancel Or txt22委託To.NnsErrValue Then
            GoTo EventExitSub
        End If
        If txt22委託To.Text = Nothing Then
            txt22委託To.Text = gudt項目Data(C_委託).mlngInitTo
            txt22委託To.Focus()
            mblnERR_On = True
        End If
        ' A To that was just defaulted is compared straight away. If its default is below the
        ' typed From, focus goes back to To for the range error as well.
        If Val(txt22委託From.Text) > Val(txt22委託To.Text) Then
            If gobjCommDB.FncGET_MSG(16, 16) Then CntFP.mcntFPstrMsg = gobjCommDB.mstrMsg_1
            Call CntFP.cntsubFP_Disp(5)
            txt22委託To.Focus()
            mblnERR_On = True
        Else
            CntFP.mcntFPstrMsg = ""
            Call CntFP.cntsubFP_Disp(5)
        End If
EventExitSub:
        mblnChk_Cancel = False
    End Sub


    ''' <summary>
    ''' Store From field. When mintHomeFlag is 1, the code and name come from mstrCd and mstrNm, and
    ''' the cancel, error and default steps are skipped.
    ''' </summary>
    Private Sub txt23移動先店舗From_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt23移動先店舗From.LostFocus
        ' ary is the one-element key array passed to Rows.Find. dr receives the matching store row
        ' or Nothing.
        Dim ary(0) As Object
        Dim dr As DataRow

        mblnERR_On = False
        mconCONTROL = Me.ActiveControl

        ' This branch writes mstrCd and mstrNm straight into the field and label, with no lookup
        ' in gdtbTenpo and no empty-field default.
        If mintHomeFlag = 1 Then
            txt23移動先店舗From.Text = mstrCd
            lbl23移動先店舗NmFrom.Text = mstrNm

            ' The flag is consumed by whichever store field loses focus first, so the other store
            ' field then takes the normal path.
            mintHomeFlag = 0

        Else
            If mblnChk_Cancel Or txt23移動先店舗From.NnsErrValue Then
                GoTo EventExitSub
            End If
            If txt23移動先店舗From.Text = Nothing Then
                txt23移動先店舗From.Text = gudt項目Data(C_移動先店舗).mlngInitFrom
                txt23移動先店舗From.Focus()
                mblnERR_On = True
            Else
                ' Only the first five characters form the key. Text "0012345" gives Mid "00123"
                ' and CInt 123, so the lookup uses key 123.
                ary(0) = CInt(Mid(txt23移動先店舗From.Text, 1, 5))

                ' Rows.Find matches the array against the primary key of gdtbTenpo, so the
                ' one-element array needs a one-column primary key that can be compared with the
                ' Integer from CInt.
                dr = gdtbTenpo.Rows.Find(ary)
                ' Rows.Find returns Nothing when no row matches. The name label is then left empty
                ' and the typed code is kept.
                If dr Is Nothing Then
                    lbl23移動先店舗NmFrom.Text = ""
                    If txt23移動先店舗From.Text = "0" Then
                        lbl23移動先店舗NmFrom.Text = ""
                    End If
                Else
                    ' The NM column of the found row fills the name label. ToString turns a DBNull
                    ' name into an empty string.
                    lbl23移動先店舗NmFrom.Text = dr("NM").ToString
                End If

            End If

        End If

EventExitSub:
        ' This line is reached after the mintHomeFlag branch too, so that path also clears
        ' mblnChk_Cancel without having read it.
        mblnChk_Cancel = False
    End Sub

    ''' <summary>
    ''' Store To field. It does the same lookup as the From field, but the range check sits after
    ''' EventExitSub.
    ''' </summary>
    Private Sub txt23移動先店舗To_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt23移動先店舗To.LostFocus
        Dim ary(0) As Object
        Dim dr As DataRow

        mblnERR_On = False
        mconCONTROL = Me.ActiveControl

        ' mintHomeFlag is shared with the From handler. Once either handler has consumed it, this
        ' field runs the normal lookup path.
        If mintHomeFlag = 1 Then
            txt23移動先店舗To.Text = mstrCd
            lbl23移動先店舗NmTo.Text = mstrNm

            mintHomeFlag = 0

        Else
            If mblnChk_Cancel Or txt23移動先店舗To.NnsErrValue Then
                GoTo EventExitSub
            End If
            ' An empty To takes mlngInitTo from the same C_移動先店舗 entry whose mlngInitFrom serves
            ' the From field.
            If txt23移動先店舗To.Text = Nothing Then
                txt23移動先店舗To.Text = gudt項目Data(C_移動先店舗).mlngInitTo
                txt23移動先店舗To.Focus()
                mblnERR_On = True
            Else
                ' This is the same five-character key as in the From handler, so a longer To text
                ' is looked up by its leading part only.
                ary(0) = CInt(Mid(txt23移動先店舗To.Text, 1, 5))

                dr = gdtbTenpo.Rows.Find(ary)
                If dr Is Nothing Then
                    lbl23移動先店舗NmTo.Text = ""
                    If txt23移動先店舗To.Text = "99999" Then
                        lbl23移動先店舗NmTo.Text = ""
                    End If
                Else
                    lbl23移動先店舗NmTo.Text = dr("NM").ToString
                End If

            End If
        End If

EventExitSub:
        ' Runs on every path, including a cancel, a control error or the mintHomeFlag path, as in
        ' the store To handler.
        If Val(txt23移動先店舗From.Text) > Val(txt23移動先店舗To.Text) Then
            If gobjCommDB.FncGET_MSG(16, 16) Then CntFP.mcntFPstrMsg = gobjCommDB.mstrMsg_1
            Call CntFP.cntsubFP_Disp(5)
            txt23移動先店舗To.Focus()
            mblnERR_On = True
        Else
            CntFP.mcntFPstrMsg = ""
            Call CntFP.cntsubFP_Disp(5)
        End If
        ' mblnChk_Cancel is cleared only after the range check. A cancel therefore skips the
        ' default and the lookup here, but not the check.
        mblnChk_Cancel = False
    End Sub


    Private Sub txt24年月From_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt24年月From.LostFocus
        mblnERR_On = False
        mconCONTROL = Me.ActiveControl
        If mblnChk_Cancel Or txt24年月From.NnsErrValue Then
            GoTo EventExitSub
        End If
        ' Unlike the code fields, the year-month defaults come from gintSTART_Date and not from
        ' gudt項目Data.
        If txt24年月From.Text = Nothing Then
            ' The default is the first six characters of gintSTART_Date, read as year and month.
            txt24年月From.Text = Format(CInt(Mid(gintSTART_Date, 1, 6)), "0000/00")
            ' Mid on the number first converts it to text. For 123456 the six characters give CInt
            ' 123456, which "0000/00" formats as "1234/56".
            txt24年月From.Focus()
            mblnERR_On = True
        End If
EventExitSub:
        mblnChk_Cancel = False
    End Sub

    Private Sub txt24年月To_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt24年月To.LostFocus
        mblnERR_On = False
        mconCONTROL = Me.ActiveControl
        If mblnChk_Cancel Or txt24年月To.NnsErrValue Then
            GoTo EventExitSub
        End If
        If txt24年月To.Text = Nothing Then
            ' Same default as From, so a pair filled only with defaults passes the range check.
            txt24年月To.Text = Format(CInt(Mid(gintSTART_Date, 1, 6)), "0000/00")
            txt24年月To.Focus()
            mblnERR_On = True
        End If
        ' When both fields hold the "0000/00" form, the text is fixed width with the year first,
        ' so string order matches calendar order.
        If txt24年月From.Text > txt24年月To.Text Then
            ' Example: From "1234/05" and To "1234/04". The strings first differ at the month,
            ' where "05" > "04", so the range is rejected.
            If gobjCommDB.FncGET_MSG(16, 16) Then CntFP.mcntFPstrMsg = gobjCommDB.mstrMsg_1
            Call CntFP.cntsubFP_Disp(5)
            txt24年月To.Focus()
            mblnERR_On = True
        Else
            CntFP.mcntFPstrMsg = ""
            Call CntFP.cntsubFP_Disp(5)
        End If
EventExitSub:
        mblnChk_Cancel = False
    End Sub

    Private Sub txt25伝票日付From_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt25伝票日付From.LostFocus
        mblnERR_On = False
        mconCONTROL = Me.ActiveControl
        If mblnChk_Cancel Or txt25伝票日付From.NnsErrValue Then
            GoTo EventExitSub
        End If
        If txt25伝票日付From.Text = Nothing Then
            ' The custom numeric format inserts the slashes as literal characters and pads with
            ' zeros. A value of 12345678 becomes "1234/56/78", the fixed layout that the To
            ' handler compares.
            txt25伝票日付From.Text = Format(gintSTART_Date, "0000/00/00")
            txt25伝票日付From.Focus()
            mblnERR_On = True
        End If
EventExitSub:
        mblnChk_Cancel = False
    End Sub

    Private Sub txt25伝票日付To_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt25伝票日付To.LostFocus
        mblnERR_On = False
        mconCONTROL = Me.ActiveControl
        If mblnChk_Cancel Or txt25伝票日付To.NnsErrValue Then
            GoTo EventExitSub
        End If
        If txt25伝票日付To.Text = Nothing Then
            ' The To default equals the From default, so two defaulted date fields compare equal
            ' and pass.
            txt25伝票日付To.Text = Format(gintSTART_Date, "0000/00/00")
            txt25伝票日付To.Focus()
            mblnERR_On = True
        End If
        ' Year/month/day text of fixed width, so comparing the strings gives date order.
        If txt25伝票日付From.Text > txt25伝票日付To.Text Then
            If gobjCommDB.FncGET_MSG(16, 16) Then CntFP.mcntFPstrMsg = gobjCommDB.mstrMsg_1
            Call CntFP.cntsubFP_Disp(5)
            txt25伝票日付To.Focus()
            mblnERR_On = True
        Else
            CntFP.mcntFPstrMsg = ""
            Call CntFP.cntsubFP_Disp(5)
        End If
EventExitSub:
        mblnChk_Cancel = False
    End Sub

    Private Sub txt26入荷日付From_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt26入荷日付From.LostFocus
        mblnERR_On = False
        mconCONTROL = Me.ActiveControl
        If mblnChk_Cancel Or txt26入荷日付From.NnsErrValue Then
            GoTo EventExitSub
        End If
        If txt26入荷日付From.Text = Nothing Then
            ' Arrival date From field. It takes the same gintSTART_Date default as the slip date
            ' fields.
            txt26入荷日付From.Text = Format(gintSTART_Date, "0000/00/00")
            txt26入荷日付From.Focus()
            mblnERR_On = True
        End If
EventExitSub:
        mblnChk_Cancel = False
    End Sub

    Private Sub txt26入荷日付To_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt26入荷日付To.LostFocus
        mblnERR_On = False
        mconCONTROL = Me.ActiveControl
        If mblnChk_Cancel Or txt26入荷日付To.NnsErrValue Then
            GoTo EventExitSub
        End If
        If txt26入荷日付To.Text = Nothing Then
            txt26入荷日付To.Text = Format(gintSTART_Date, "0000/00/00")
            txt26入荷日付To.Focus()
            mblnERR_On = True
        End If
        ' Example: From "1234/05/06" and To "1234/05/10". The first difference is "06" against
        ' "10", so From is the smaller and the message is cleared.
        If txt26入荷日付From.Text > txt26入荷日付To.Text Then
            If gobjCommDB.FncGET_MSG(16, 16) Then CntFP.mcntFPstrMsg = gobjCommDB.mstrMsg_1
            Call CntFP.cntsubFP_Disp(5)
            txt26入荷日付To.Focus()
            mblnERR_On = True
        Else
            CntFP.mcntFPstrMsg = ""
            Call CntFP.cntsubFP_Disp(5)
        End If
EventExitSub:
        mblnChk_Cancel = False
    End Sub

    Private Sub txt27発注日付From_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt27発注日付From.LostFocus
        mblnERR_On = False
        mconCONTROL = Me.ActiveControl
        If mblnChk_Cancel Or txt27発注日付From.NnsErrValue Then
            GoTo EventExitSub
        End If
        If txt27発注日付From.Text = Nothing Then
            ' Order date From field. It uses the same default as the other date From handlers.
            txt27発注日付From.Text = Format(gintSTART_Date, "0000/00/00")
            txt27発注日付From.Focus()
            mblnERR_On = True
        End If
EventExitSub:
        mblnChk_Cancel = False
    End Sub

    Private Sub txt27発注日付To_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt27発注日付To.LostFocus
        mblnERR_On = False
        mconCONTROL = Me.ActiveControl
        If mblnChk_Cancel Or txt27発注日付To.NnsErrValue Then
            GoTo EventExitSub
        End If
        If txt27発注日付To.Text = Nothing Then
            txt27発注日付To.Text = Format(gintSTART_Date, "0000/00/00")
            txt27発注日付To.Focus()
            mblnERR_On = True
        End If
        ' This depends on both texts having the same slash layout. Text typed with another width
        ' could order differently from the dates it stands for.
        If txt27発注日付From.Text > txt27発注日付To.Text Then
            If gobjCommDB.FncGET_MSG(16, 16) Then CntFP.mcntFPstrMsg = gobjCommDB.mstrMsg_1
            Call CntFP.cntsubFP_Disp(5)
            txt27発注日付To.Focus()
            mblnERR_On = True
        Else
            CntFP.mcntFPstrMsg = ""
            Call CntFP.cntsubFP_Disp(5)
        End If
EventExitSub:
        mblnChk_Cancel = False
    End Sub

    ''' <summary>
    ''' Dummy 1 has no default value; losing focus here only resets the flags.
    ''' </summary>
    Private Sub txt28ダミー1From_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt28ダミー1From.LostFocus
        mblnERR_On = False
        mconCONTROL = Me.ActiveControl
        If mblnChk_Cancel Or txt28ダミー1From.NnsErrValue Then
            GoTo EventExitSub
        End If

EventExitSub:
        mblnChk_Cancel = False
    End Sub

    ''' <summary>
    ''' Dummy 1 To field. There is no default fill, so the comparison uses whatever text the fields
    ''' hold.
    ''' </summary>
    Private Sub txt28ダミー1To_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt28ダミー1To.LostFocus
        mblnERR_On = False
        mconCONTROL = Me.ActiveControl
        If mblnChk_Cancel Or txt28ダミー1To.NnsErrValue Then
            GoTo EventExitSub
        End If

        ' Runs even when either field is empty. An empty From is less than any To text, and any
        ' non-empty From is greater than an empty To.
        If txt28ダミー1From.Text > txt28ダミー1To.Text Then
            If gobjCommDB.FncGET_MSG(16, 16) Then CntFP.mcntFPstrMsg = gobjCommDB.mstrMsg_1
            Call CntFP.cntsubFP_Disp(5)
            txt28ダミー1To.Focus()
            mblnERR_On = True
        Else
            CntFP.mcntFPstrMsg = ""
            Call CntFP.cntsubFP_Disp(5)
        End If
EventExitSub:
        mblnChk_Cancel = False
    End Sub

    Private Sub txt29ダミー2From_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt29ダミー2From.LostFocus
        mblnERR_On = False
        mconCONTROL = Me.ActiveControl
        If mblnChk_Cancel Or txt29ダミー2From.NnsErrValue Then
            GoTo EventExitSub
        End If
        ' Unlike dummy 1, dummy 2 gets defaults from gudt項目Data like the other fields.
        If txt29ダミー2From.Text = Nothing Then
            ' The default comes from mlngInitFrom of the C_ダミー2 entry, in the same way as the code
            ' fields.
            txt29ダミー2From.Text = gudt項目Data(C_ダミー2).mlngInitFrom
            txt29ダミー2From.Focus()
            mblnERR_On = True
        End If
EventExitSub:
        mblnChk_Cancel = False
    End Sub

    Private Sub txt29ダミー2To_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt29ダミー2To.LostFocus
        mblnERR_On = False
        mconCONTROL = Me.ActiveControl
        If mblnChk_Cancel Or txt29ダミー2To.NnsErrValue Then
            GoTo EventExitSub
        End If
        If txt29ダミー2To.Text = Nothing Then
            txt29ダミー2To.Text = gudt項目Data(C_ダミー2).mlngInitTo
            txt29ダミー2To.Focus()
            mblnERR_On = True
        End If
        ' Dummy 2 uses Val like the numeric code pairs, so "9" to "10" passes here, unlike the
        ' text comparison of dummy 1.
        If Val(txt29ダミー2From.Text) > Val(txt29ダミー2To.Text) Then
            If gobjCommDB.FncGET_MSG(16, 16) Then CntFP.mcntFPstrMsg = gobjCommDB.mstrMsg_1
            Call CntFP.cntsubFP_Disp(5)
            txt29ダミー2To.Focus()
            mblnERR_On = True
        Else
            CntFP.mcntFPstrMsg = ""
            Call CntFP.cntsubFP_Disp(5)
        End If
EventExitSub:
        mblnChk_Cancel = False
    End Sub

End Class
