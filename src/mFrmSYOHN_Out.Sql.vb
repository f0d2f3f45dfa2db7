' Builds the Oracle-style SELECT text that exports the product master, and separately adds filter
' conditions to mstrSQL_Where from the search boxes on the form. subNewSQL_Set picks the output
' columns from the gbln有効 flags and adds outer joins to SIIRE and EOSCD for each enabled supplier
' slot. It writes the result to mstrSQL, mstrSQL_Main and mstrSQL_Order. subEdit_Selection only
' appends to mstrSQL_Where, and subNewSQL_Set clears that field, so the selection has to be built
' after the SQL reset. The KeyDown handlers copy a From box into its To box so that a single value
' becomes a one-value range.
Imports System.Data.OleDb
Imports ActiveReports
Imports System.Windows.Forms
Imports FrmSYOHN_Out.ModSYOHN_Out_Main

Partial Public Class mFrmSYOHN_Out
    Inherits System.Windows.Forms.Form

#Region "変数宣言部"

#End Region

#Region "SQL組立"
    '-----------------------------------------------------------------------
    '　機能：商品マスタ出力用のSQL文を作成する関数
    '　引数：Integer => マスタ区分
    '　戻値：
    '-----------------------------------------------------------------------
    Private Sub subNewSQL_Set(ByVal intMaster As Integer)

        'ＳＱＬ文クリア
        mstrSQL = ""
        mstrSQL_Main = ""
        ' mstrSQL_Where is emptied here too, but the text assembled below never adds mstrSQL_Where
        ' to mstrSQL, which is only mstrSQL_Main plus mstrSQL_Order.
        mstrSQL_Where = ""
        Dim I As Integer
        Dim strFILED As String
        '商品データ
        Select Case intMaster
            ' Only the product master is handled. For any other intMaster, mstrSQL, mstrSQL_Main
            ' and mstrSQL_Where stay empty and mstrSQL_Order keeps its previous value.
            Case C_商品

                mstrSQL_Main &= "SELECT" & vbCrLf
                mstrSQL_Main &= Space(7)

                ' Columns are added only when the setting-date item's mintKoteiFlag is 0.
                ' Otherwise the SELECT line is followed directly by FROM with no column list,
                ' while the supplier tables and join conditions below are still added.
                If gudt項目Data(C_設定日).mintKoteiFlag = 0 Then
                    '表示項目内容取得
                    For I = 3 To gbln有効.Length - 1
                        '定型文ｸﾘｱ
                        strFILED = Nothing
                        ' The loop runs over indexes from 3 upward, so columns appear in ascending
                        ' constant order and not in the order of these cases, and indexes below 3
                        ' are never checked. Each NVL turns a NULL into 0, 0.0 or a single space,
                        ' so the export never receives a null value.
                        Select Case I
                            Case C_設定日
                                If gbln有効(C_設定日) Then strFILED = "NVL(S.SETDATE,     0) AS SETDATE "
                            Case C_店コード
                                If gbln有効(C_店コード) Then strFILED = "NVL(S.TENPO,     0) AS TENPO "
                            Case ModSYOHN_Out_Main.C_大分類
                                If gbln有効(ModSYOHN_Out_Main.C_大分類) Then strFILED = "NVL(S.DAI,         0) AS DAI "
                            Case C_中分類
                                If gbln有効(C_中分類) Then strFILED = "NVL(S.CHU,         0) AS CHU "
                            Case C_小分類
                                If gbln有効(C_小分類) Then strFILED = "NVL(S.SYO,         0) AS SYO "
                            Case EXC_ＣＤ
                                If gbln有効(EXC_ＣＤ) Then strFILED = "NVL(S.CD,        0) AS CD "
                            Case EXC_併売ｺｰﾄﾞ
                                If gbln有効(EXC_併売ｺｰﾄﾞ) Then strFILED = "NVL(S.SCD,       0) AS SCD "
                            Case EXC_名称
                                If gbln有効(EXC_名称) Then strFILED = "NVL(S.NM,      ' ') AS NM "
                            Case EXC_カナ
                                If gbln有効(EXC_カナ) Then strFILED = "NVL(S.KANA,    ' ') AS KANA "
                            Case EXC_規格
                                If gbln有効(EXC_規格) Then strFILED = "NVL(S.KIKAKU,  ' ') AS KIKAKU "
                            Case EXC_クラス
                                If gbln有効(EXC_クラス) Then strFILED = "NVL(S.CLASS,     0) AS CLASS "
                            Case EXC_部門
                                If gbln有効(EXC_部門) Then strFILED = "NVL(S.BUMON,     0) AS BUMON "
                            Case EXC_メーカー
                                If gbln有効(EXC_メーカー) Then strFILED = "NVL(S.MAKER,     0) AS MAKER "
                            Case EXC_定価
                                If gbln有効(EXC_定価) Then strFILED = "NVL(S.TEIKA,   0.0) AS TEIKA "
                            Case EXC_ID金額
                                If gbln有効(EXC_ID金額) Then strFILED = "NVL(S.IDKIN,   0.0) AS IDKIN "
                            Case EXC_売上税区分
                                If gbln有効(EXC_売上税区分) Then strFILED = "NVL(S.URITAX,    0) AS URITAX "
                            Case EXC_仕入税区分
                                If gbln有効(EXC_仕入税区分) Then strFILED = "NVL(S.SIRTAX,    0) AS SIRTAX "
                            Case EXC_委託区分
                                If gbln有効(EXC_委託区分) Then strFILED = "NVL(S.ITAK,      0) AS ITAK "
                            Case EXC_取引区分
                                If gbln有効(EXC_取引区分) Then strFILED = "NVL(S.SETKUB,    0) AS SETKUB "
                            Case EXC_MIX区分
                                If gbln有効(EXC_MIX区分) Then strFILED = "NVL(S.MIX,       0) AS MIX "
                            Case EXC_棚番号
                                If gbln有効(EXC_棚番号) Then strFILED = "NVL(S.TANABAN,   0) AS TANABAN "
                            Case EXC_主古区分
                                If gbln有効(EXC_主古区分) Then strFILED = "NVL(S.SYUKYU,    0) AS SYUKYU "
                            Case EXC_導入日
                                If gbln有効(EXC_導入日) Then strFILED = "NVL(S.DOSUU,   0.0) AS DOSUU "
                            Case EXC_計画数
                                If gbln有効(EXC_計画数) Then strFILED = "NVL(S.YOURYOU, 0.0) AS YOURYOU "
                            Case EXC_入数
                                If gbln有効(EXC_入数) Then strFILED = "NVL(S.IRISUU,  0.0) AS IRISUU "
                            Case EXC_単位
                                If gbln有効(EXC_単位) Then strFILED = "NVL(S.TANI,      0) AS TANI "
                            Case EXC_担当
                                If gbln有効(EXC_担当) Then strFILED = "NVL(S.TANTO,     0) AS TANTO "
                            Case EXC_発注先
                                If gbln有効(EXC_発注先) Then strFILED = "NVL(S.REPOT,     0) AS REPOT "
                            Case EXC_仕入先1
                                If gbln有効(EXC_仕入先1) Then
                                    ' Each supplier slot adds three columns as one fragment with
                                    ' its own inner commas: the code, the SIIRE name and the EOS
                                    ' code. The aliases run one above the source column, so SIIRE
                                    ' becomes SIIRE1, SIIRE1 becomes SIIRE2 and SIIRE2 becomes
                                    ' SIIRE3.
                                    strFILED = "NVL(S.SIIRE,     0) AS SIIRE1 "
                                    strFILED &= "   , NVL(S1.NM,     ' ') AS SIIRENM1 "
                                    strFILED &= "   , NVL(E1.EOSCD,    0) AS EOSCD1 "
                                End If
                            Case EXC_発注金1
                                If gbln有効(EXC_発注金1) Then strFILED = "NVL(S.UKINS,   0.0) AS UKINS1 "
                            Case EXC_売上金1
                                If gbln有効(EXC_売上金1) Then strFILED = "NVL(S.UKIN,    0.0) AS UKIN1 "
                            Case EXC_受注金1
                                If gbln有効(EXC_受注金1) Then strFILED = "NVL(S.DKINS,   0.0) AS DKINS1 "
                            Case EXC_仕入金1
                                If gbln有効(EXC_仕入金1) Then strFILED = "NVL(S.DKIN,    0.0) AS DKIN1 "
                            Case EXC_特売仕入金1
                                If gbln有効(EXC_特売仕入金1) Then strFILED = "NVL(S.TUKINS,  0.0) AS TUKINS "
                            Case EXC_移動金1
                                If gbln有効(EXC_移動金1) Then strFILED = "NVL(S.TUKIN,   0.0) AS TUKIN "
                            Case EXC_棚卸金1
                                If gbln有効(EXC_棚卸金1) Then strFILED = "NVL(S.TDKINS,  0.0) AS TDKINS "
                            Case EXC_処理金1
                                If gbln有効(EXC_処理金1) Then strFILED = "NVL(S.TDKIN,   0.0) AS TDKIN "
                            Case EXC_仕入先2
                                If gbln有効(EXC_仕入先2) Then
                                    strFILED = "NVL(S.SIIRE1,    0) AS SIIRE2 "
                                    strFILED &= "   , NVL(S2.NM,     ' ') AS SIIRENM2 "
                                    strFILED &= "   , NVL(E2.EOSCD,    0) AS EOSCD2 "
                                End If
                            Case EXC_発注金2
                                If gbln有効(EXC_発注金2) Then strFILED = "NVL(S.UKINS1,  0.0) AS UKINS2 "
                            Case EXC_売上金2
                                If gbln有効(EXC_売上金2) Then strFILED = "NVL(S.UKIN1,   0.0) AS UKIN2 "
                            Case EXC_受注金2
                                If gbln有効(EXC_受注金2) Then strFILED = "NVL(S.DKINS1,  0.0) AS DKINS2 "
                            Case EXC_仕入金2
                                If gbln有効(EXC_仕入金2) Then strFILED = "NVL(S.DKIN1,   0.0) AS DKIN2 "
                            Case EXC_仕入先3
                                If gbln有効(EXC_仕入先3) Then
                                    strFILED = "NVL(S.SIIRE2,    0) AS SIIRE3 "
                                    strFILED &= "   , NVL(S3.NM,     ' ') AS SIIRENM3 "
                                    strFILED &= "   , NVL(E3.EOSCD,    0) AS EOSCD3 "
                                End If
                            Case EXC_発注金3
                                If gbln有効(EXC_発注金3) Then strFILED = "NVL(S.UKINS2,  0.0) AS UKINS3 "
                            Case EXC_売上金3
                                If gbln有効(EXC_売上金3) Then strFILED = "NVL(S.UKIN2,   0.0) AS UKIN3 "
                            Case EXC_受注金3
                                If gbln有効(EXC_受注金3) Then strFILED = "NVL(S.DKINS2,  0.0) AS DKINS3 "
                            Case EXC_仕入金3
                                If gbln有効(EXC_仕入金3) Then strFILED = "NVL(S.DKIN2,   0.0) AS DKIN3 "
                            Case EXC_品番
                                If gbln有効(EXC_品番) Then strFILED = "NVL(S.HINBAN,  ' ') AS HINBAN "
                            Case EXC_色
                                If gbln有効(EXC_色) Then strFILED = "NVL(S.COLOR,   ' ') AS COLOR "
                            Case EXC_サイズ
                                If gbln有効(EXC_サイズ) Then strFILED = "NVL(S.SSIZE,   ' ') AS SSIZE "
                            Case EXC_色NO
                                If gbln有効(EXC_色NO) Then strFILED = "NVL(S.COLONO,    0) AS COLONO "
                            Case EXC_サイズNO
                                If gbln有効(EXC_サイズNO) Then strFILED = "NVL(S.SIZENO,    0) AS SIZENO "
                            Case EXC_季節
                                If gbln有効(EXC_季節) Then strFILED = "NVL(S.KISETU,    0) AS KISETU "
                            Case EXC_原価
                                If gbln有効(EXC_原価) Then strFILED = "NVL(S.GENKA,     0) AS GENKA "
                            Case EXC_プレス
                                If gbln有効(EXC_プレス) Then strFILED = "NVL(S.PRES,      0) AS PRES "
                            Case EXC_NB1
                                If gbln有効(EXC_NB1) Then strFILED = "NVL(S.NKUBN1,    0) AS NKUBN1 "
                            Case EXC_NB2
                                If gbln有効(EXC_NB2) Then strFILED = "NVL(S.NKUBN2,    0) AS NKUBN2 "
                            Case EXC_特売
                                If gbln有効(EXC_特売) Then strFILED = "NVL(S.PBAISU,    0) AS PBAISU "
                            Case EXC_企画ｺｰﾄﾞ1
                                If gbln有効(EXC_企画ｺｰﾄﾞ1) Then strFILED = "NVL(S.KIKAKCD1,  0) AS KIKAKCD1 "
                            Case EXC_企画ｺｰﾄﾞ2
                                If gbln有効(EXC_企画ｺｰﾄﾞ2) Then strFILED = "NVL(S.KIKAKCD2,  0) AS KIKAKCD2 "
                            Case EXC_企画ｺｰﾄﾞ3
                                If gbln有効(EXC_企画ｺｰﾄﾞ3) Then strFILED = "NVL(S.KIKAKCD3,  0) AS KIKAKCD3 "
                            Case EXC_企画ｺｰﾄﾞ4
                                If gbln有効(EXC_企画ｺｰﾄﾞ4) Then strFILED = "NVL(S.KIKAKCD4,  0) AS KIKAKCD4 "
                            Case EXC_企画ｺｰﾄﾞ5
                                If gbln有効(EXC_企画ｺｰﾄﾞ5) Then strFILED = "NVL(S.KIKAKCD5,  0) AS KIKAKCD5 "
                            Case EXC_企画ｺｰﾄﾞ6
                                If gbln有効(EXC_企画ｺｰﾄﾞ6) Then strFILED = "NVL(S.KIKAKCD6,  0) AS KIKAKCD6 "
                            Case EXC_厨区分1
                                If gbln有効(EXC_厨区分1) Then strFILED = "NVL(S.KUKIN1,  0.0) AS KUKIN1 "
                            Case EXC_厨区分2
                                If gbln有効(EXC_厨区分2) Then strFILED = "NVL(S.KUKIN2,  0.0) AS KUKIN2 "
                            Case EXC_厨区分3
                                If gbln有効(EXC_厨区分3) Then strFILED = "NVL(S.KUKIN3,  0.0) AS KUKIN3 "
                            Case EXC_品区分1
                                If gbln有効(EXC_品区分1) Then strFILED = "NVL(S.HINKUBN1,  0) AS HINKUBN1 "
                            Case EXC_品区分2
                                If gbln有効(EXC_品区分2) Then strFILED = "NVL(S.HINKUBN2,  0) AS HINKUBN2 "
                            Case EXC_更新日
                                If gbln有効(EXC_更新日) Then strFILED = "NVL(S.UDATE,     0) AS UDATE "
                            Case EXC_開始日
                                If gbln有効(EXC_開始日) Then strFILED = "NVL(S.SSDATE,    0) AS SSDATE "
                            Case EXC_終了日
                                If gbln有効(EXC_終了日) Then strFILED = "NVL(S.ESDATE,    0) AS ESDATE "
                            Case EXC_開店
                                If gbln有効(EXC_開店) Then strFILED = "NVL(S.OPEN1,    0) AS OPEN1 "
                            Case EXC_緊急連絡
                                If gbln有効(EXC_緊急連絡) Then strFILED = "NVL(S.KINKYU,   0) AS KINKYU "
                            Case EXC_免税区分
                                ' The tax-free column needs two things: its own flag, and
                                ' gintTaxFree set to C_免税. With either one off, strFILED stays
                                ' Nothing and no column is added.
                                If gintTaxFree = C_免税 AndAlso gbln有効(EXC_免税区分) Then strFILED = "NVL(S.MENKUBN,   0) AS MENKUBN "
                        End Select

                        '定型文ｸﾘｱ以外

                        If strFILED <> Nothing Then

                            ' The first selected column must not get a leading comma. Before any
                            ' column, mstrSQL_Main holds "SELECT" + vbCrLf + Space(7), 15 characters.
                            If Me.mstrSQL_Main.Length > 15 Then
                                mstrSQL_Main &= "   , " & strFILED & vbCrLf
                            Else
                                mstrSQL_Main &= strFILED & vbCrLf
                            End If
                        End If

                    Next

                End If

                ' Supplier tables are added with comma joins in the old Oracle style. Their link
                ' to S is written as WHERE conditions and not as JOIN clauses.
                mstrSQL_Main &= "  FROM SYOHN S " & vbCrLf

                ' Each S/E alias pair is added under the same gbln有効 flag that adds its columns in
                ' the SELECT loop. This keeps every alias used in the column list present in FROM,
                ' so these flag checks must change together.
                If gbln有効(EXC_仕入先1) Then
                    mstrSQL_Main &= "      ,SIIRE S1, EOSCD E1" & vbCrLf
                End If
                If gbln有効(EXC_仕入先2) Then
                    mstrSQL_Main &= "      ,SIIRE S2, EOSCD E2" & vbCrLf
                End If
                If gbln有効(EXC_仕入先3) Then
                    mstrSQL_Main &= "      ,SIIRE S3, EOSCD E3" & vbCrLf
                End If

                ' WHERE is always written, with 1 = 1 so that every condition after it can start
                ' with AND. The conditions come from the supplier joins, the DELDATE filter and
                ' mstrSQL_Where.
                mstrSQL_Main &= "  WHERE 1 = 1" & vbCrLf

                ' The (+) markers make SIIRE and EOSCD outer joins, so a product with no matching
                ' supplier or EOS row is still returned and NVL fills in its defaults. An EOS row
                ' must match the company, store, supplier code and S.CD of the product.
                If gbln有効(EXC_仕入先1) Then
                    mstrSQL_Main &= "   AND S1.KAISYA(+) = " & "S.KAISYA" & vbCrLf
                    mstrSQL_Main &= "   AND S1.CD(+) = " & "S.SIIRE" & vbCrLf

                    mstrSQL_Main &= "   AND E1.KAISYA(+) = " & "S.KAISYA" & vbCrLf
                    mstrSQL_Main &= "   AND E1.TENPO(+) = " & "S.TENPO" & vbCrLf
                    mstrSQL_Main &= "   AND E1.SIIRE(+) = " & "S.SIIRE" & vbCrLf
                    mstrSQL_Main &= "   AND E1.JAN(+) = " & "S.CD" & vbCrLf
                End If
                If gbln有効(EXC_仕入先2) Then
                    mstrSQL_Main &= "   AND S2.KAISYA(+) = " & "S.KAISYA" & vbCrLf
                    mstrSQL_Main &= "   AND S2.CD(+) = " & "S.SIIRE1" & vbCrLf

                    mstrSQL_Main &= "   AND E2.KAISYA(+) = " & "S.KAISYA" & vbCrLf
                    mstrSQL_Main &= "   AND E2.TENPO(+) = " & "S.TENPO" & vbCrLf
                    mstrSQL_Main &= "   AND E2.SIIRE(+) = " & "S.SIIRE1" & vbCrLf
                    mstrSQL_Main &= "   AND E2.JAN(+) = " & "S.CD" & vbCrLf
                End If
                If gbln有効(EXC_仕入先3) Then
                    mstrSQL_Main &= "   AND S3.KAISYA(+) = " & "S.KAISYA" & vbCrLf
                    mstrSQL_Main &= "   AND S3.CD(+) = " & "S.SIIRE2" & vbCrLf

                    mstrSQL_Main &= "   AND E3.KAISYA(+) = " & "S.KAISYA" & vbCrLf
                    mstrSQL_Main &= "   AND E3.TENPO(+) = " & "S.TENPO" & vbCrLf
                    mstrSQL_Main &= "   AND E3.SIIRE(+) = " & "S.SIIRE2" & vbCrLf
                    mstrSQL_Main &= "   AND E3.JAN(+) = " & "S.CD" & vbCrLf
                End If


                ' Only rows whose DELDATE is 0 are kept, whatever columns or supplier joins were
                ' chosen.
                mstrSQL_Main &= "   AND S.DELDATE = 0 " & vbCrLf

                ' ORDER BY 1 sorts on whichever column was added first. Turning flags on or off
                ' can therefore change the sort key, for example from SETDATE to TENPO when the
                ' setting-date column is disabled.
                mstrSQL_Order = "  ORDER BY 1 "

                ' The final statement is the main text plus the ordering. The Where text is not
                ' part of it.
                mstrSQL = mstrSQL_Main & mstrSQL_Order

        End Select

    End Sub
#End Region

#Region "抽出"
    ''' <summary>
    ''' Appends the form's search conditions to mstrSQL_Where with &amp;=. It never clears that
    ''' field, so calling it twice without subNewSQL_Set in between repeats every condition.
    ''' </summary>
    Private Sub subEdit_Selection()

        'サーチモード
        Me.mintSearchMode = 0

        Me.mstrSearch1 = ""
        Me.mstrSearch2 = ""

        ' After this line, any statement that raises an error is skipped and the next one runs.
        ' The date handling below relies on this when a date box cannot be converted.
        On Error Resume Next
        Select Case mintInMaster
            Case C_商品
                ' The company condition is always written first. Every condition here starts with
                ' AND, so each one can follow any earlier condition.
                mstrSQL_Where &= "    AND S.KAISYA = " & gintIni会社 & vbCrLf

                '店舗
                If gudt項目Data(C_店舗).mintToTxtFlag = 1 And Val(txt03店舗From.Text) <> Val(txt03店舗To.Text) Then
                    ' A range equal to the full span (0 to 99999 for stores) adds no store
                    ' condition at all. For example, From 10 and To 20 gives BETWEEN 10 AND 20,
                    ' while 0 and 99999 adds nothing.
                    If Val(txt03店舗From.Text) <> 0 Or Val(txt03店舗To.Text) <> 99999 Then
                        Me.mstrSQL_Where &= "    AND S.TENPO BETWEEN " & Val(txt03店舗From.Text) & " AND " & Val(txt03店舗To.Text) & vbCrLf
                    End If
                Else
                    ' This branch runs when range entry is off, or when From equals To. For
                    ' example, 5 and 5 gives TENPO = 5. Val reads the leading digits and gives 0
                    ' for non-numeric text, so a blank box filters on 0.
                    Me.mstrSQL_Where &= "    AND S.TENPO = " & Val(txt03店舗From.Text) & vbCrLf
                End If
                '部門
                If gudt項目Data(C_部門).mintToTxtFlag = 1 And Val(txt06部門From.Text) <> Val(txt06部門To.Text) Then
                    ' The same full-range rule applies as for stores, but the department upper
                    ' bound is 9999.
                    If Val(txt06部門From.Text) <> 0 Or Val(txt06部門To.Text) <> 9999 Then
                        Me.mstrSQL_Where &= "    AND S.BUMON BETWEEN " & Val(txt06部門From.Text) & " AND " & Val(txt06部門To.Text) & vbCrLf
                    End If
                Else
                    Me.mstrSQL_Where &= "    AND S.BUMON = " & Val(txt06部門From.Text) & vbCrLf
                End If
                'メーカー
                If gudt項目Data(C_メーカー).mintToTxtFlag = 1 And Val(txt08メーカーFrom.Text) <> Val(txt08メーカーTo.Text) Then
                    ' The full-range upper bound for makers is 999999999. Only the pair 0 and that
                    ' value skips the filter.
                    If Val(txt08メーカーFrom.Text) <> 0 Or Val(txt08メーカーTo.Text) <> 999999999 Then
                        Me.mstrSQL_Where &= "    AND S.MAKER BETWEEN " & Val(txt08メーカーFrom.Text) & " AND " & Val(txt08メーカーTo.Text) & vbCrLf
                    End If
                Else
                    Me.mstrSQL_Where &= "    AND S.MAKER = " & Val(txt08メーカーFrom.Text) & vbCrLf
                End If
                'クラス
                If gudt項目Data(C_クラス).mintToTxtFlag = 1 And Val(txt09クラスFrom.Text) <> Val(txt09クラスTo.Text) Then
                    ' The class full range is 0 to 9999, the same bounds as departments.
                    If Val(txt09クラスFrom.Text) <> 0 Or Val(txt09クラスTo.Text) <> 9999 Then
                        Me.mstrSQL_Where &= "    AND S.CLASS BETWEEN " & Val(txt09クラスFrom.Text) & " AND " & Val(txt09クラスTo.Text) & vbCrLf
                    End If
                Else
                    Me.mstrSQL_Where &= "    AND S.CLASS = " & Val(txt09クラスFrom.Text) & vbCrLf
                End If
                '設定日
                If gudt項目Data(C_日付).mintToTxtFlag = 1 Then
                    ' Unlike the numeric fields, the date always uses BETWEEN when range entry is
                    ' on, even when both dates are equal. There is also no full-range shortcut.
                    Me.mstrSQL_Where &= "    AND S.SETDATE BETWEEN "
                Else
                    Me.mstrSQL_Where &= "    AND S.SETDATE = "
                End If

                Dim strBUF As String = Nothing

                ' The date is written as an 8-digit yyyyMMdd number with no quotes. If CDate fails
                ' on the text, the assignment is skipped under Resume Next, strBUF stays Nothing,
                ' and the lower bound becomes 00000000.
                strBUF = Format(CDate(txt01日付From.Text), "yyyyMMdd")
                If strBUF = Nothing Then
                    Me.mstrSQL_Where &= "00000000"
                Else
                    Me.mstrSQL_Where &= strBUF
                End If

                If gudt項目Data(C_日付).mintToTxtFlag = 1 Then
                    Me.mstrSQL_Where &= " AND "
                    strBUF = Nothing
                    ' The To text is trimmed before conversion. If conversion fails, the upper
                    ' bound becomes 99999999, which leaves the range open at the top.
                    strBUF = Format(CDate(txt01日付To.Text.Trim), "yyyyMMdd")
                    If strBUF = Nothing Then
                        Me.mstrSQL_Where &= "99999999" & vbCrLf
                    Else
                        Me.mstrSQL_Where &= strBUF & vbCrLf
                    End If
                Else
                    Me.mstrSQL_Where &= vbCrLf
                End If

                '棚番号
                If gudt項目Data(C_棚番号).mintToTxtFlag = 1 And Val(txt16棚番号From.Text) <> Val(txt16棚番号To.Text) Then
                    ' The shelf-number full range is 0 to 99999999. Either bound differing from
                    ' that adds a BETWEEN.
                    If Val(txt16棚番号From.Text) <> 0 Or Val(txt16棚番号To.Text) <> 99999999 Then
                        Me.mstrSQL_Where &= "    AND S.TANABAN BETWEEN " & Val(txt16棚番号From.Text) & " AND " & Val(txt16棚番号To.Text) & vbCrLf
                    End If
                Else
                    Me.mstrSQL_Where &= "    AND S.TANABAN = " & Val(txt16棚番号From.Text) & vbCrLf
                End If

                '検索文字列抽出
                'ダミー1
                If gudt項目Data(C_ダミー1).mintFlag = 1 Then
                    ' The name filter is used only when item C_ダミー1 is enabled and its box holds
                    ' non-blank text after trimming.
                    If Trim(txt28ダミー1From.Text) <> Nothing Then
                        If gudtラジオボタン項目Data(C_ラジオボタン1).mintFlag = 1 Then
                            If rbn1_1.Checked = True Then
                                ' With the radio option configured, rbn1_1 gives a prefix match
                                ' and the other choice gives a contains match. Without it, the
                                ' match is always a prefix. Single quotes are doubled to stay
                                ' inside the SQL literal, but a typed % or _ still acts as a LIKE
                                ' wildcard.
                                Me.mstrSQL_Where &= "    AND S.NM LIKE '" & Replace(Trim(txt28ダミー1From.Text), "'", "''") & "%'" & vbCrLf
                            Else
                                Me.mstrSQL_Where &= "    AND S.NM LIKE '%" & Replace(Trim(txt28ダミー1From.Text), "'", "''") & "%'" & vbCrLf
                            End If
                        Else
                            Me.mstrSQL_Where &= "    AND S.NM LIKE '" & Replace(Trim(txt28ダミー1From.Text), "'", "''") & "%'" & vbCrLf
                        End If
                    Else
                        ' A blank name box leaves the method here. This adds no name condition,
                        ' and since it is the last step nothing else is lost.
                        Exit Sub
                    End If
                End If


        End Select

    End Sub

#End Region

#Region "範囲コピー"
    ''' <summary>
    ''' When copying is enabled for the date item, pressing Return or Tab in the From box fills the
    ''' To box with the same text, which gives a one-day range unless the user edits To.
    ''' </summary>
    Private Sub txt01日付From_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt01日付From.KeyDown
        ' IsNot Nothing does not exclude an empty string, so an empty From box can still be copied
        ' over To.
        If gudt項目Data(C_日付).mintCopyFlag = 1 AndAlso (e.KeyCode = Keys.Return Or e.KeyCode = Keys.Tab) AndAlso txt01日付From.Text IsNot Nothing Then
            txt01日付To.Text = txt01日付From.Text
        End If
    End Sub

    ''' <summary>
    ''' The time fields follow the same copy rule as the date fields, controlled by the C_時間 item's
    ''' copy flag.
    ''' </summary>
    Private Sub txt02時間From_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt02時間From.KeyDown
        If gudt項目Data(C_時間).mintCopyFlag = 1 AndAlso (e.KeyCode = Keys.Return Or e.KeyCode = Keys.Tab) AndAlso txt02時間From.Text IsNot Nothing Then
            txt02時間To.Text = txt02時間From.Text
        End If
    End Sub

    Private Sub txt03店舗From_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt03店舗From.KeyDown
        ' A store start of 0 is not copied, so the end field keeps its value.
        If gudt項目Data(C_店舗).mintCopyFlag = 1 AndAlso (e.KeyCode = Keys.Return Or e.KeyCode = Keys.Tab) AndAlso txt03店舗From.Text <> "" AndAlso CInt(txt03店舗From.Text) <> 0 Then
            txt03店舗To.Text = txt03店舗From.Text
        End If
    End Sub

    Private Sub txt04大分類From_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt04大分類From.KeyDown
        ' Major-class copying follows the store rule: it needs non-empty, non-zero text, so
        ' entering 0 leaves the To box unchanged.
        If gudt項目Data(C_大分類).mintCopyFlag = 1 AndAlso (e.KeyCode = Keys.Return Or e.KeyCode = Keys.Tab) AndAlso txt04大分類From.Text <> "" AndAlso CInt(txt04大分類From.Text) <> 0 Then
            txt04大分類To.Text = txt04大分類From.Text
        End If
    End Sub
#End Region


End Class
