' Exposes function-key state, a master-lookup dialog and a CSV export of the rows held in
' gDBTable, all sharing module-level globals. subHome_Key_Down loads gFrmMs_Get's search
' conditions, shows it modally and, after a pick, leaves the formatted code and name in mstrCd and
' mstrNm. The export asks gobjCommDB for a target file, then writes a header line, a title line of
' enabled headings and one line per data row. Headings and columns are included by mapping their
' index to a gbln有効 slot, with an extra EOSCD field inserted when gintEOSCD is 1.
Imports System.Xml
Imports System.Xml.Serialization
Imports System.Text
Imports System.Runtime.InteropServices

Partial Public Class mFrmSYOHN_Out
    Inherits System.Windows.Forms.Form

    Dim mstr画面定義_File As String = "\INI\SYOHN_Out.xml"
    Dim Shift_JIS As Encoding = Encoding.GetEncoding("Shift_JIS")

    Public mXml画面定義 As New XmlData
    ''' <summary>
    ''' Bound to the XmlData type, so it can only read or write objects shaped like mXml画面定義.
    ''' </summary>
    Dim serializer As New XmlSerializer(GetType(XmlData))

    ''' <summary>
    ''' The upper bound is 24, so the array holds 25 flags, indexes 0 to 24, addressed through the
    ''' F-prefixed constants.
    ''' </summary>
    Private Fkey(24) As Boolean

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub subChangeState(ByVal mode As Integer)

        ' Fkey(F中止) follows the mode: False for 0, True for anything else.
        If mode = 0 Then
            Fkey(F中止) = False
        Else
            Fkey(F中止) = True
        End If


        ' The four output flags take the opposite of gbln有効(0): when slot 0 is False all four
        ' become True, otherwise all four become False.
        If gbln有効(0) = False Then
            Fkey(F印刷) = True
            Fkey(F即印刷) = True
            Fkey(FＰＤＦ) = True
            Fkey(FＣＳＶ) = True
        Else
            Fkey(F印刷) = False
            Fkey(F即印刷) = False
            Fkey(FＰＤＦ) = False
            Fkey(FＣＳＶ) = False
        End If

        ' Called after every flag is set, so subFkey_Function sees the complete new state.
        subFkey_Function()

    End Sub

    Private Sub subHome_Key_Down(ByVal intTag As Integer)
        Dim intMaster As Integer
        ' The field's mintHome value picks which master the lookup dialog lists and which output
        ' format is used afterwards.
        intMaster = gudt項目Data(intTag).mintHome

        ' Cleared before the dialog opens, so a cancelled lookup leaves the code and name empty
        ' and mintHomeFlag at 0.
        mstrCd = ""
        mstrNm = ""
        mintHomeFlag = 0
        With gFrmMs_Get
            Select Case intMaster
                Case 4      '店舗検索
                    ' The store range is passed only when this field's flag is 1. With a To box,
                    ' it is passed only when both boxes match: From "12" and To "12" give 12 to
                    ' 12; differing text leaves the range fields untouched by this call.
                    If gudt項目Data(C_店舗).mintFlag = 1 Then
                        If gudt項目Data(C_店舗).mintToTxtFlag = 1 Then
                            If txt03店舗From.Text = txt03店舗To.Text Then
                                .mlngInCond1_From = Val(txt03店舗From.Text)
                                .mlngInCond1_To = Val(txt03店舗To.Text)
                            End If
                        Else
                            ' With no To field, the From value is used for both ends, giving a
                            ' single-value range. Val reads an empty box as 0.
                            .mlngInCond1_From = Val(txt03店舗From.Text)
                            .mlngInCond1_To = Val(txt03店舗From.Text)
                        End If

                    End If
                Case 10     '商品検索
                    If gudt項目Data(C_店舗).mintFlag = 1 Then
                        If gudt項目Data(C_店舗).mintToTxtFlag = 1 Then
                            If txt10商品From.Text = txt10商品To.Text Then
                                .mlngInCond1_From = Val(txt03店舗From.Text)
                                .mlngInCond1_To = Val(txt03店舗To.Text)
                            End If
                        Else
                            .mlngInCond1_From = Val(txt03店舗From.Text)
                            .mlngInCond1_To = Val(txt03店舗From.Text)
                        End If
                    End If

                ' Every other master gets condition 1 switched off and zeroed.
                Case Else
                    .mblnInCond1_Flag = False
                    .mstrInCond1_Name = ""
                    .mlngInCond1_From = 0
                    .mlngInCond1_To = 0

            End Select
            ' Condition 2 is reset on every call, whatever the master.
            .mblnInCond2_Flag = False
            .mstrInCond2_Name = ""
            .mlngInCond2_From = 0
            .mlngInCond2_To = 0
            .mintInMaster = intMaster
            .mintInKaisya = gintIni会社

            ' Raised before the dialog so that subTANTO_Get skips its check once; that method
            ' lowers the flag again.
            mblnChk_Cancel = True

            ' The dialog grows to make room for condition rows: 500 with condition 1 on, 525 when
            ' condition 2 is also on.
            If .mblnInCond1_Flag = True Then
                .Height = 500
                If .mblnInCond2_Flag = True Then .Height = 525
            End If

            ' ShowDialog blocks until the dialog closes, so the output fields read below are
            ' already filled in.
            .ShowDialog()

            If .mblnOutFlag = True Then
                mintHomeFlag = 1
                ' The # placeholders only print significant digits, so the patterns differ in
                ' width, not in output: 42 gives "42" and 0 gives "0" under each of them.
                Select Case .mintInMaster
                    Case 3  '処理区分
                        mstrCd = Format(.mlngOutCD, "####0")
                        mstrNm = gFrmMs_Get.mstrOutNM
                        ' Moves focus forward to the next tab-stop control, searching nested
                        ' containers and wrapping round, so the picked value is followed by the
                        ' next field.
                        Me.SelectNextControl(ActiveControl, True, True, True, True)

                    Case 4 '会社コード
                        mstrCd = Format(.mlngOutCD, "###0")
                        mstrNm = gFrmMs_Get.mstrOutNM
                        Me.SelectNextControl(ActiveControl, True, True, True, True)

                    Case 5 '仕入先コード
                        mstrCd = Format(.mlngOutCD, "###0")
                        mstrNm = gFrmMs_Get.mstrOutNM
                        Me.SelectNextControl(ActiveControl, True, True, True, True)

                    Case 6 '分類コード
                        mstrCd = Format(.mlngOutCD, "###0")
                        mstrNm = gFrmMs_Get.mstrOutNM
                        Me.SelectNextControl(ActiveControl, True, True, True, True)

                    Case 7  '取引先マスター
                        mstrCd = Format(.mlngOutCD, "###0")
                        mstrNm = gFrmMs_Get.mstrOutNM
                        Me.SelectNextControl(ActiveControl, True, True, True, True)
                    Case 8 '商品コード
                        mstrCd = Format(.mlngOutCD, "#####0")
                        mstrNm = gFrmMs_Get.mstrOutNM
                        Me.SelectNextControl(ActiveControl, True, True, True, True)

                    Case 9 '商品コード
                        mstrCd = Format(.mlngOutCD, "########0")
                        mstrNm = gFrmMs_Get.mstrOutNM
                        Me.SelectNextControl(ActiveControl, True, True, True, True)
                    Case 10 '商品コード
                        mstrCd = Format(.mlngOutCD, "############0")
                        mstrNm = gFrmMs_Get.mstrOutNM
                        Me.SelectNextControl(ActiveControl, True, True, True, True)
                    Case 14 '酒級
                        mstrCd = Format(.mlngOutCD, "####0")
                        mstrNm = gFrmMs_Get.mstrOutNM
                        Me.SelectNextControl(ActiveControl, True, True, True, True)
                    Case 22
                        mstrCd = Format(.mlngOutCD, "############0")
                        mstrNm = gFrmMs_Get.mstrOutNM
                        Me.SelectNextControl(ActiveControl, True, True, True, True)
                    Case 23 '移動先店舗
                        mstrCd = Format(.mlngOutCD, "###0")
                        mstrNm = gFrmMs_Get.mstrOutNM
                        Me.SelectNextControl(ActiveControl, True, True, True, True)
                End Select
            Else
                ' On a cancel from field 0, the function keys are re-applied.
                If intTag = 0 Then
                    subFkey_Function()
                End If
            End If

        End With

    End Sub
    Private Sub subTANTO_Get(ByVal blnCheck As Boolean)
        Dim blnFlag As Boolean
        Dim Number As Long

        ' The error flag is raised at the start of every call; only subTANTO_OK lowers it.
        mblnERR_On = True

        If mblnChk_Cancel = False Then
            If blnFlag = True Then
                If blnCheck = False Then
                    Call subTANTO_OK(Number)
                End If
            Else
                mblnERR_On = True
            End If
        End If

        ' Reset on every exit, so the skip requested by subHome_Key_Down lasts for one call only.
        mblnChk_Cancel = False

    End Sub
    Private Sub subTANTO_OK(ByVal lngTANTO As Long)

        ' The global is set before the screen refresh so that sub画面項目セット処理 sees the new value.
        glngIni担当者 = lngTANTO
        mblnERR_On = False

        Call sub画面項目セット処理()

    End Sub

    ''' <summary>
    ''' Only master 10 is handled: column 0 of the current grid row must convert with CLng, column 1
    ''' supplies the name, and a grid with no current row fails at CurrentRow.
    ''' </summary>
    Private Sub subOutData_Set()

        Select Case mintInMaster
            Case 10 '商品コード
                mblnOutFlag = True
                mlngOutCD = CLng(dgvBody.CurrentRow.Cells(0).Value)
                mstrOutNM = dgvBody.CurrentRow.Cells(1).Value.ToString

                ' In mode 0 a selection closes the form straight away; other modes leave it open.
                If mintInMode = 0 Then
                    Close()
                    Exit Sub
                End If

        End Select
    End Sub

    Private mconCONTROL As New System.Windows.Forms.Control
    Private mdecRec_Cnt As Decimal = 0
    Private mdecRec_Cnt_M As Decimal = 0
    Private mdecRec_Cnt_T As Decimal = 0

    ''' <summary>
    ''' Set to 1 by subHome_Key_Down after a pick from the dialog, and reset to 0 at the start of
    ''' each lookup.
    ''' </summary>
    Private mintHomeFlag As Integer = 0

    Private Const C_仕入_T As Integer = 36

    Private Sub subＣＳＶ書出処理()

        With gobjCommDB

            .mstrCSV_Write_Title = "商品マスターＣＳＶ書出し"

            ' When gintIniCSV_WRITE_Last is 1, the file dialog starts from the folder of the last
            ' successful export.
            If gintIniCSV_WRITE_Last = 1 Then
                .mstrCSV_Write_Path = gstrIniCSV_WRITE_PATHLast
            Else
                .mstrCSV_Write_Path = gstrIniCSV_WRITE_PATH
            End If

            .mstrCSV_Write_Name = "商品MF(SYOHN).csv"
            .mstrCSV_Write_Filter = "CSVファイル(*.csv)|*.CSV"
            .mstrCSV_Write_Filter_Chk = ".CSV"
            .pfcCSV_Write_Main()

            ' Status 0 means a file was chosen; 1 is a cancel, 2 is a non-CSV name, and any other
            ' value is reported as an error.
            Select Case .mintCSV_Write_Status
                Case 0
                    CntFP.mcntFPstrMsg = "ＣＳＶ書出し中です。"
                    CntFP.cntsubFP_Disp(5)
                    ' Each stage runs only if the one before it succeeded; the log entry and the
                    ' remembered path are written only after every row is out.
                    If fncCSV_Write_Head() = True Then      '見出し、タイトル出力

                        If fncCSV_Write_Item() = True Then
                            'ログ出力
                            gobjCommDB.psbログ出力(gstrPGMID & ",商品マスターcsv出力 ,担当者 : " & Format(glngIni担当者, "000000000000"))
                            CntFP.mcntFPstrMsg = "ＣＳＶ書出し終了しました。"
                            CntFP.cntsubFP_Disp(5)
                            ' Stored so the next export can start from the same folder when the
                            ' Last setting is 1.
                            gstrIniCSV_WRITE_PATHLast = .mstrCSV_Write_Path
                        End If

                    End If
                Case 1
                    MsgBox("ＣＳＶ書込み　キャンセル　されました。 ", MsgBoxStyle.OkOnly, "キャンセル")
                Case 2
                    MsgBox("ＣＳＶ書込み　ＣＳＶではありません。 ", MsgBoxStyle.OkOnly, "キャンセル")
                Case Else
                    MsgBox("ＣＳＶ書込み　エラーが検出されました。 ", MsgBoxStyle.OkOnly, "キャンセル")
            End Select
        End With

    End Sub


    '   見出し、タイトルを出力
    Private Function fncCSV_Write_Head() As Boolean

        Dim blnRtn As Boolean

        ' The first line passes False as the second argument, while every later line passes True.
        If gobjCommDB.pfcCSV_Write_Item(gstrPGMID, False, "商品マスター(SYOHN)") = True Then
            If fncCSV_Write_Title() = True Then

                blnRtn = True
            Else
                blnRtn = False
            End If
        Else
            MsgBox("ＣＳＶ書込みでエラーが発生しました")
            blnRtn = False
        End If

        Return blnRtn

    End Function

    Private Function fncCSV_Write_Title() As Boolean

        Dim blnRtn As Boolean
        Dim strMsg As String = Nothing
        Dim intRec As Integer
        ' Heading numbers are 1-based and run up to the array length; numbers with no mapping in
        ' fnc有効Flag判定 give False and are skipped.
        For intRec = 1 To gbln有効.Length

            ' The EOSCD heading goes in just before heading 3 is considered, whether or not
            ' heading 3 itself is enabled.
            If intRec = 3 AndAlso gintEOSCD = 1 Then
                strMsg &= "EOSCD ,"
            End If

            If fnc有効Flag判定(intRec) = True Then
                strMsg &= gstr帳票ヘッダ項目Data(intRec) & ","
            End If
        Next

        ' Every heading keeps its trailing comma, so the title line ends with a comma.
        If gobjCommDB.pfcCSV_Write_Item(gstrPGMID, True, strMsg) = True Then

            blnRtn = True
        Else
            MsgBox("ＣＳＶ書込みでエラーが発生しました")
            blnRtn = False
        End If

        Return blnRtn

    End Function

    Private Function fncCSV_Write_Item() As Boolean
        Dim intCol As Integer
        Dim intColMx As Integer
        Dim intRec As Integer = 0
        Dim blnRtn As Boolean
        ' The row loop covers every column of gDBTable; fnc有効Flag判定2 decides which ones are
        ' written.
        intColMx = gDBTable.Columns.Count

        ' The progress maximum is the row count and the position starts at 0; the position is
        ' advanced once per row below.
        CntFP.mcntFPintPbar(0) = gDBTable.Rows.Count
        CntFP.mcntFPintPbar(1) = intRec

        blnRtn = True

        For Each Myrow As DataRow In gDBTable.Rows
            intRec += 1
            gcntFP.mcntFPintPbar(1) = intRec
            gcntFP.cntsubFP_Disp(6)

            Dim strLine As String = ""
            For intCol = 0 To intColMx - 1              'データ　 columnCount
                ' The EOS code sits just before column 2, looked up from gintTenpo and the row's
                ' column 0 as a Long; "#0" prints at least one digit.
                If intCol = 2 AndAlso gintEOSCD = 1 Then
                    strLine &= Format(FncEOSCD_Get(gintTenpo, CLng(Myrow(0))), "#0") & ","
                End If
                If fnc有効Flag判定2(intCol) = True Then
                    ' A value holding a comma or a double quote is quoted, its quotes doubled.
                    Dim strField As String = Myrow(intCol).ToString
                    If strField.IndexOfAny(New Char() {","c, """"c}) >= 0 Then strField = """" & strField.Replace("""", """""") & """"
                    ' Each field is followed by a comma, so a value 5"x is written as "5""x", and
                    ' every line ends with a comma.
                    strLine &= strField & ","
                End If
            Next

            ' A failed write stops the loop; lines already written stay in the file and the
            ' function returns False.
            If gobjCommDB.pfcCSV_Write_Item(gstrPGMID, True, strLine) = True Then

            Else
                MsgBox("ＣＳＶ書込みでエラーが発生しました")
                blnRtn = False
                Exit For
            End If
        Next

        Return blnRtn

    End Function

    ''' <summary>
    ''' Maps a 1-based heading number to the gbln有効 slot that enables it. Some numbers share a slot:
    ''' 24 to 26 use 32, 35 to 37 use 41, 42 to 44 use 46, and 69 to 70 use 69.
    ''' </summary>
    Private Function fnc有効Flag判定(ByVal intCol As Integer) As Boolean

        ' When the mapped slot is False, control falls out of the Select and the function returns
        ' its default of False.
        Select Case intCol
            Case 1
                If gbln有効(3) = True Then Return True
            Case 2
                If gbln有効(4) = True Then Return True
            Case 3
                If gbln有効(5) = True Then Return True
            Case 4
                If gbln有効(6) = True Then Return True
            Case 5
                If gbln有効(7) = True Then Return True
            Case 6
                If gbln有効(10) = True Then Return True
            Case 7
                If gbln有効(8) = True Then Return True
            Case 8
                If gbln有効(9) = True Then Return True
            Case 9
                If gbln有効(30) = True Then Return True
            Case 10
                If gbln有効(31) = True Then Return True
            Case 11
                If gbln有効(15) = True Then Return True
            Case 12
                If gbln有効(16) = True Then Return True
            Case 13
                If gbln有効(17) = True Then Return True
            Case 14
                If gbln有効(18) = True Then Return True
            Case 15
                If gbln有効(22) = True Then Return True
            Case 16
                If gbln有効(23) = True Then Return True
            Case 17
                If gbln有効(25) = True Then Return True
            Case 18
                If gbln有効(26) = True Then Return True
            Case 19
                If gbln有効(27) = True Then Return True
            Case 20
                If gbln有効(28) = True Then Return True
            Case 21
                If gbln有効(29) = True Then Return True
            Case 22
                If gbln有効(24) = True Then Return True
            Case 23
                If gbln有効(11) = True Then Return True
            Case 24 To 26
                If gbln有効(32) = True Then Return True
            Case 27
                If gbln有効(C_発注_T) = True Then Return True
            Case 28
                If gbln有効(C_売上_T) = True Then Return True
            Case 29
                If gbln有効(35) = True Then Return True
            Case 30
                If gbln有効(C_仕入_T) = True Then Return True
            Case 31
                If gbln有効(37) = True Then Return True
            Case 32
                If gbln有効(C_移動_T) = True Then Return True
            Case 33
                If gbln有効(C_棚卸_T) = True Then Return True
            Case 34
                If gbln有効(40) = True Then Return True
            Case 35 To 37
                If gbln有効(41) = True Then Return True
            Case 38
                If gbln有効(42) = True Then Return True
            Case 39
                If gbln有効(43) = True Then Return True
            Case 40
                If gbln有効(44) = True Then Return True
            Case 41
                If gbln有効(45) = True Then Return True
            Case 42 To 44
                If gbln有効(46) = True Then Return True
            Case 45
                If gbln有効(47) = True Then Return True
            Case 46
                If gbln有効(48) = True Then Return True
            Case 47
                If gbln有効(49) = True Then Return True
            Case 48
                If gbln有効(50) = True Then Return True
            Case 49
                If gbln有効(12) = True Then Return True
            Case 50
                If gbln有効(13) = True Then Return True
            Case 51
                If gbln有効(14) = True Then Return True
            Case 52
                If gbln有効(57) = True Then Return True
            Case 53
                If gbln有効(58) = True Then Return True
            Case 54
                If gbln有効(59) = True Then Return True
            Case 55
                If gbln有効(60) = True Then Return True
            Case 56
                If gbln有効(61) = True Then Return True
            Case 57
                If gbln有効(19) = True Then Return True
            Case 58
                If gbln有効(20) = True Then Return True
            Case 59
                If gbln有効(21) = True Then Return True
            Case 60
                If gbln有効(62) = True Then Return True
            Case 61
                If gbln有効(63) = True Then Return True
            Case 62
                If gbln有効(64) = True Then Return True
            Case 63
                If gbln有効(65) = True Then Return True
            Case 64
                If gbln有効(66) = True Then Return True
            Case 65
                If gbln有効(67) = True Then Return True
            Case 66
                If gbln有効(51) = True Then Return True
            Case 67
                If gbln有効(52) = True Then Return True
            Case 68
                If gbln有効(53) = True Then Return True
            Case 69 To 70
                If gbln有効(69) = True Then Return True
            Case 71
                If gbln有効(54) = True Then Return True
            Case 72
                If gbln有効(55) = True Then Return True
            Case 73
                If gbln有効(56) = True Then Return True
            Case 74
                If gbln有効(73) = True Then Return True
            Case 75
                If gbln有効(74) = True Then Return True
            Case 76
                ' Heading 76 needs both gintTaxFree equal to 1 and slot 108 set.
                If gintTaxFree = 1 Then
                    If gbln有効(108) = True Then Return True
                End If
            ' Numbers outside 1 to 76 are never enabled.
            Case Else
                Return False
        End Select

    End Function

End Class
