' Drives this form's search-condition inputs and its function-key panel. LostFocus handlers on the
' dummy-3 range boxes refill empty values and reject a From above To, using the shared flags
' mblnERR_On and mblnChk_Cancel. The key handler closes the form, resets the screen, prints,
' writes PDF or CSV, searches, selects data or opens settings. The paired class combo boxes widen
' while open and copy the picked code and name into their text box and label. One routine binds
' each enabled From/To combo pair to its shared lookup table.
Option Strict Off
Option Explicit On

Imports FrmSYOHN_Out.ModSYOHN_Out_Main

Partial Public Class mFrmSYOHN_Out
    Inherits System.Windows.Forms.Form

    Private Sub txt30ダミー3From_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt30ダミー3From.LostFocus
        ' Cleared on every leave and set True only when this handler refills the box or sends
        ' focus back.
        mblnERR_On = False
        mconCONTROL = Me.ActiveControl
        ' The empty Then branch skips every check while a cancel is pending or the control already
        ' reports an error. The flag is cleared at the end either way, so the skip lasts for one
        ' leave only.
        If mblnChk_Cancel Or txt30ダミー3From.NnsErrValue = True Then
        ElseIf txt30ダミー3From.Text = Nothing Then
            ' An empty box takes the initial From value stored for C_ダミー3, and focus returns to
            ' it.
            txt30ダミー3From.Text = gudt項目Data(C_ダミー3).mlngInitFrom
            txt30ダミー3From.Focus()
            mblnERR_On = True
        End If
        mblnChk_Cancel = False
    End Sub

    Private Sub txt30ダミー3To_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt30ダミー3To.LostFocus

        mblnERR_On = False
        mconCONTROL = Me.ActiveControl
        If mblnChk_Cancel Or txt30ダミー3To.NnsErrValue = True Then
        Else

            If txt30ダミー3To.Text = Nothing Then
                txt30ダミー3To.Text = gudt項目Data(C_ダミー3).mlngInitTo
                txt30ダミー3To.Focus()
                mblnERR_On = True
            End If

            ' Val compares the two boxes as numbers, so From "120" and To "45" gives 120 > 45 and
            ' the error path. A value refilled at the step above is compared too.
            If Val(txt30ダミー3From.Text) > Val(txt30ダミー3To.Text) Then

                With gobjCommDB
                    ' The panel message is replaced only when the lookup returns True. Otherwise
                    ' the old message is shown again.
                    If .FncGET_MSG(16, 16) = True Then
                        CntFP.mcntFPstrMsg = .mstrMsg_1
                    End If
                    CntFP.cntsubFP_Disp(5)        'ファンクションSET
                    txt30ダミー3To.Focus()   'TOにフォーカス
                    mblnERR_On = True
                End With

            Else

                ' A valid range clears any earlier message before the panel is redrawn.
                CntFP.mcntFPstrMsg = ""
                CntFP.cntsubFP_Disp(5)        'ファンクションSET

            End If

        End If

        mblnChk_Cancel = False

    End Sub

    ''' <summary>
    ''' Returns the save dialog's status, where 0 means a file name was chosen. Each status shows
    ''' its own message: 0 uses 29, 1 uses 21, 2 uses 22, and any other value uses 20.
    ''' </summary>
    Private Function fncPDFFile_Out() As Integer

        ' All the write settings are placed on gobjCommDB before pfcCSV_Write_Main runs, which
        ' reads them.
        With gobjCommDB
            'ファイル出力
            '────────────────────────────────────
            .mstrCSV_Write_Title = Replace(gHeaderTitle, "　", "") & "ＰＤＦ書出し"
            .mstrCSV_Write_Path = gstrIniPDF_PATH
            .mstrCSV_Write_Name = Replace(gHeaderTitle, "　", "") & "_" & gstrPGMID & ".PDF"
            .mstrCSV_Write_Filter = "PDFファイル(*.pdf)|*.PDF"
            .mstrCSV_Write_Filter_Chk = ".PDF"
            .pfcCSV_Write_Main()
            ' The return value is set before the messages, so the caller gets the status whether
            ' or not a message lookup works.
            fncPDFFile_Out = .mintCSV_Write_Status

            Select Case .mintCSV_Write_Status
                Case 0 '完了

                    If .FncGET_MSG(29, 29) = True Then CntFP.mcntFPstrMsg = .mstrMsg_1
                    CntFP.cntsubFP_Disp(5) 'ファンクションSET

                Case 1 'キャンセル

                    If .FncGET_MSG(21, 21) = True Then CntFP.mcntFPstrMsg = .mstrMsg_1
                    CntFP.cntsubFP_Disp(5) 'ファンクションSET

                Case 2 'ファイル名空白

                    If .FncGET_MSG(22, 22) = True Then CntFP.mcntFPstrMsg = .mstrMsg_1
                    CntFP.cntsubFP_Disp(5) 'ファンクションSET

                Case Else

                    If .FncGET_MSG(20, 20) = True Then CntFP.mcntFPstrMsg = .mstrMsg_1
                    CntFP.cntsubFP_Disp(5)    'ファンクションSET

            End Select

        End With

    End Function

    Private Sub CntFP_cntFkey_Down(ByVal e As Integer) Handles CntFP.cntFkey_Down
        ' Created for every key but shown only by the print and PDF keys.
        Dim frmPrint As New mFrmRptPrint

        ' The shared reference points at this form's panel before any action runs.
        gcntFP = CntFP

        ' The first bar slot is reset and the panel is redrawn in mode 6 before the chosen action.
        gcntFP.mcntFPintPbar(1) = 0 'ファンクションのバー明るく(F1終了のみ)
        gcntFP.cntsubFP_Disp(6)

        Select Case e
            Case F終了
                ' The connection is closed only when gblnDBOpen says it was opened.
                If gblnDBOpen Then
                    gobjCommDB.mcnnMate.Close()
                End If
                Me.Close()

            Case F中止
                sub画面初期化()

            Case F印刷
                ' The print and direct-print keys show the same dialog and differ only in the
                ' gintPrintType set just before it.
                gintPrintType = 1
                frmPrint.ShowDialog()
                frmPrint.Dispose()
                frmPrint = Nothing

            Case F即印刷
                gintPrintType = 2
                frmPrint.ShowDialog()
                frmPrint.Dispose()
                frmPrint = Nothing

            Case FＰＤＦ
                ' The PDF output runs only when a file name was chosen. A cancel, a name that is
                ' not a PDF or a failure skips it.
                If fncPDFFile_Out() = 0 Then
                    gintPrintType = 3
                    frmPrint.ShowDialog()
                    frmPrint.Dispose()
                    frmPrint = Nothing
                End If

            Case FＣＳＶ
                subＣＳＶ書出処理()

            Case F検索
                sub検索処理()

            Case F選択
                subOutData_Set()
                ' The flag is set only after subOutData_Set returns.
                mblnOutFlag = True             'フラグセット

            Case F設定
                '設定（無効で始まる画面なので ShowDialog はできない。パスワードが合えば有効になる）
                Dim frm設定 As New FrmSYOHN_Out_設定
                frm設定.Show(Me)

        End Select
        e = 0

    End Sub

    ''' <summary>
    ''' Both class combos share gdtbClass, the same binding subコンボボックスデータ設定 makes when the class
    ''' flag is 1.
    ''' </summary>
    Private Sub subCbo09クラス_FT_Set()

        With cbo09クラス_F
            .DataSource = gdtbClass
            .DisplayMember = "NM"
        End With

        With cbo09クラス_T
            .DataSource = gdtbClass
            .DisplayMember = "NM"
        End With

    End Sub

    Private Sub cbo09クラス_F_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo09クラス_F.DropDown

        With cbo09クラス_F
            ' intSaveClassLeft and intSaveClassSize are shared by the From and To combos. They are
            ' saved when a list opens and restored on close or commit.
            intSaveClassLeft = .Left
            intSaveClassSize = .Width
            ' Widens the list leftward to start at the text box while keeping the right edge fixed.
            .SetBounds(txt09クラスFrom.Left, .Top, intSaveClassLeft - txt09クラスFrom.Left + .Size.Width, .Height)
            .MaxDropDownItems = 10
        End With

    End Sub

    Private Sub cbo09クラス_F_DropDownClose(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo09クラス_F.DropDownClosed

        With cbo09クラス_F
            ' Restores the saved bounds so the combo returns to its design position.
            .SetBounds(intSaveClassLeft, .Top, intSaveClassSize, .Height)
            .Refresh()
        End With

        ' Focus moves to the next tab stop after the From text box.
        SelectNextControl(txt09クラスFrom, True, True, True, True)

    End Sub

    Private Sub cbo09クラス_F_SelectionChangeCommited(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo09クラス_F.SelectionChangeCommitted
        Dim dtrRow As DataRow
        ' Takes the table row at the same position as the committed item.
        dtrRow = gdtbClass.Rows(cbo09クラス_F.SelectedIndex)

        With cbo09クラス_F
            .SetBounds(intSaveClassLeft, .Top, intSaveClassSize, .Height)
            .Refresh()
        End With

        ' The "####0" format drops leading zeros, so a code of 7 shows as "7" and a code of 0
        ' shows as "0".
        txt09クラスFrom.Text = Format(CLng(dtrRow("CD")), "####0")
        lbl09クラスNmFrom.Text = dtrRow("NM").ToString()

        SelectNextControl(txt09クラスFrom, True, True, True, True)

    End Sub

    Private Sub cbo09クラス_T_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo09クラス_T.DropDown

        With cbo09クラス_T
            intSaveClassLeft = .Left
            intSaveClassSize = .Width
            ' Example: a text box at Left 100 and a combo at Left 300 with Width 80 give new
            ' bounds at Left 100, Width 280. The right edge stays at 380.
            .SetBounds(txt09クラスTo.Left, .Top, intSaveClassLeft - txt09クラスTo.Left + .Size.Width, .Height)
            .MaxDropDownItems = 10
        End With

    End Sub

    Private Sub cbo09クラス_T_DropDownClosed(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo09クラス_T.DropDownClosed

        With cbo09クラス_T
            ' Restores the bounds saved when the To list opened.
            .SetBounds(intSaveClassLeft, .Top, intSaveClassSize, .Height)
            .Refresh()
        End With
        SelectNextControl(txt09クラスTo, True, True, True, True)

    End Sub

    Private Sub cbo09クラス_T_SelectionChangeCommited(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo09クラス_T.SelectionChangeCommitted
        Dim dtrRow As DataRow
        dtrRow = gdtbClass.Rows(cbo09クラス_T.SelectedIndex)

        With cbo09クラス_T
            .SetBounds(intSaveClassLeft, .Top, intSaveClassSize, .Height)
            .Refresh()
        End With

        ' The code and name of the chosen row go to the To text box and label.
        txt09クラスTo.Text = Format(CInt(dtrRow("CD")), "####0")
        lbl09クラスNmTo.Text = dtrRow("NM").ToString()
        SelectNextControl(txt09クラスTo, True, True, True, True)

    End Sub

    ''' <summary>
    ''' Each From/To pair is bound only when its item flag in gudt項目Data is 1. Pairs with other
    ''' flags keep their current data source.
    ''' </summary>
    Public Sub subコンボボックスデータ設定()

        '店舗
        If gudt項目Data(C_店舗).mintFlag = 1 Then
            With cbo03店舗_F
                .DataSource = gdtbTenpo
                .DisplayMember = "NM"
            End With

            With cbo03店舗_T
                .DataSource = gdtbTenpo
                .DisplayMember = "NM"
            End With
        End If

        '大分類
        If gudt項目Data(C_大分類).mintFlag = 1 Then
            With cbo04大分類_F
                .DataSource = gdtbDbnri
                .DisplayMember = "NM"
            End With

            With cbo04大分類_T
                .DataSource = gdtbDbnri
                .DisplayMember = "NM"
            End With
        End If

        '分類
        If gudt項目Data(C_分類).mintFlag = 1 Then
            With cbo05分類_F
                .DataSource = gdtbBunri
                .DisplayMember = "NM"
            End With

            With cbo05分類_T
                .DataSource = gdtbBunri
                .DisplayMember = "NM"
            End With
        End If

        '部門
        If gudt項目Data(C_部門).mintFlag = 1 Then
            With cbo06部門_F
                .DataSource = gdtbBumon
                .DisplayMember = "NM"
            End With

            With cbo06部門_T
                .DataSource = gdtbBumon
                .DisplayMember = "NM"
            End With
        End If

        '仕入
        If gudt項目Data(C_仕入).mintFlag = 1 Then
            With cbo07仕入_F
                .DataSource = gdtbSiire
                .DisplayMember = "NM"
            End With

            With cbo07仕入_T
                .DataSource = gdtbSiire
                .DisplayMember = "NM"
            End With
        End If

        'メーカー
        If gudt項目Data(C_メーカー).mintFlag = 1 Then
            With cbo08メーカー_F
                .DataSource = gdtbMaker
                .DisplayMember = "NM"
            End With

            With cbo08メーカー_T
                .DataSource = gdtbMaker
                .DisplayMember = "NM"
            End With
        End If

        'クラス
        If gudt項目Data(C_クラス).mintFlag = 1 Then
            With cbo09クラス_F
                .DataSource = gdtbClass
                .DisplayMember = "NM"
            End With

            With cbo09クラス_T
                .DataSource = gdtbClass
                .DisplayMember = "NM"
            End With
        End If

    End Sub

End Class
