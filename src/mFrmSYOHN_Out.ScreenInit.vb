' Builds the search-condition screen for this form from an XML screen definition, then fills it
' with starting values. subXml_画面定義_Read reads the definition file as Shift_JIS and deserializes
' it into mXml画面定義. subXml_to_項目Data splits each comma-separated property and passes it, by item
' index, to the per-item, report-header and radio-button converters. After that, sub画面項目セット処理
' runs. sub画面初期化 reads gudt項目Data, the start date and time, and the store settings to fill each
' From/To pair, clears the name labels, sets the function keys and applies the store lock. Items
' are addressed by the shared C_ index constants throughout.
Imports System.Data.OracleClient
Imports System.IO
Imports System.Xml.Serialization
Partial Public Class mFrmSYOHN_Out
    Inherits Form

#Region "$0.0　画面初期化サブオブジェクト"
    '機能：画面を初期化する
    ' 戻値：なし
    Private Sub sub画面初期化()

        ' Holds the store row found by primary key in gdtbTenpo; its NM column supplies the store
        ' name shown on screen and kept in gstrTenpoNm.
        Dim drTenpo As DataRow

        '===>日付
        txt01日付From.Text = Format(gudt項目Data(C_日付).mlngInitFrom, "0000/00/00")

        '===>時間
        txt02時間From.Text = Format(CType(Mid(Format(gintSTART_Time, "000000"), 1, 4), Integer), "00:00")

        '===>店舗
        If mintInTenpo = 0 Then
            ' A configured store of 99999 or 0 gets no lookup: the From box takes the store item's
            ' default, gintTenpo is reset to 0 and both name values are cleared.
            If gintIni処理店舗 = 99999 Or gintIni処理店舗 = 0 Then
                txt03店舗From.Text = CType(gudt項目Data(C_店舗).mlngInitFrom, String)
                gintTenpo = 0
                lbl03店舗NmFrom.Text = Nothing
                gstrTenpoNm = Nothing
            Else
                ' Any other configured store becomes the current store. For example, a setting of
                ' 12 shows "12" and sets gintTenpo to 12. If gdtbTenpo has no row with key 12, the
                ' label and gstrTenpoNm are left Nothing instead of failing.
                txt03店舗From.Text = CType(gintIni処理店舗, String)
                gintTenpo = gintIni処理店舗
                ' Rows.Find searches on the table's primary key, so gdtbTenpo must have one;
                ' without it Find throws MissingPrimaryKeyException.
                drTenpo = gdtbTenpo.Rows.Find(gintTenpo)
                If drTenpo Is Nothing Then
                    lbl03店舗NmFrom.Text = Nothing
                    gstrTenpoNm = Nothing
                Else
                    lbl03店舗NmFrom.Text = drTenpo("NM").ToString
                    gstrTenpoNm = drTenpo("NM").ToString
                End If
            End If
        Else
            ' A nonzero mintInTenpo takes precedence over the configured store. "#0" prints at
            ' least one digit, so 5 shows as "5". The name lookup follows the same rules as the
            ' branch above.
            txt03店舗From.Text = Format(mintInTenpo, "#0")
            gintTenpo = mintInTenpo
            drTenpo = gdtbTenpo.Rows.Find(mintInTenpo)
            If drTenpo Is Nothing Then
                lbl03店舗NmFrom.Text = Nothing
                gstrTenpoNm = Nothing
            Else
                lbl03店舗NmFrom.Text = drTenpo("NM").ToString
                gstrTenpoNm = drTenpo("NM").ToString
            End If
        End If

        '===>大分類
        txt04大分類From.Text = CType(gudt項目Data(C_大分類).mlngInitFrom, String)

        '===>分類
        txt05分類From.Text = CType(gudt項目Data(C_分類).mlngInitFrom, String)

        '===>部門
        txt06部門From.Text = CType(gudt項目Data(C_部門).mlngInitFrom, String)

        '===>仕入先
        txt07仕入From.Text = CType(gudt項目Data(C_仕入).mlngInitFrom, String)

        '===>メーカー
        txt08メーカーFrom.Text = CType(gudt項目Data(C_メーカー).mlngInitFrom, String)

        '===>クラス
        txt09クラスFrom.Text = CType(gudt項目Data(C_クラス).mlngInitFrom, String)

        '===>商品
        txt10商品From.Text = CType(gudt項目Data(C_商品).mlngInitFrom, String)

        '===>担当
        txt11担当From.Text = CType(gudt項目Data(C_担当).mlngInitFrom, String)

        '===>顧客
        txt12顧客From.Text = CType(gudt項目Data(C_顧客).mlngInitFrom, String)

        '===>客層
        txt13客層From.Text = CType(gudt項目Data(C_客層).mlngInitFrom, String)

        '===>酒級
        txt14酒級From.Text = CType(gudt項目Data(C_酒級).mlngInitFrom, String)

        '===>レジ番号
        txt15レジ番号From.Text = CType(gudt項目Data(C_レジ番号).mlngInitFrom, String)

        '===>棚番号
        txt16棚番号From.Text = CType(gudt項目Data(C_棚番号).mlngInitFrom, String)

        '===>端末番号
        txt17端末番号From.Text = CType(gudt項目Data(C_端末番号).mlngInitFrom, String)

        '===>区分
        txt18区分From.Text = CType(gudt項目Data(C_区分).mlngInitFrom, String)

        '===>振替区分
        txt19振替区分From.Text = CType(gudt項目Data(C_振替区分).mlngInitFrom, String)

        '===>伝票ＮＯ
        txt20伝票番号From.Text = CType(gudt項目Data(C_伝票番号).mlngInitFrom, String)

        '===>特売区分
        txt21特売From.Text = CType(gudt項目Data(C_特売).mlngInitFrom, String)

        '===>委託区分
        txt22委託From.Text = CType(gudt項目Data(C_委託).mlngInitFrom, String)

        txt23移動先店舗From.Text = CType(gudt項目Data(C_移動先店舗).mlngInitFrom, String)
        ' The first six digits of the yyyymmdd start date give the year and month.
        txt24年月From.Text = Format(CType(Mid(gintSTART_Date, 1, 6), Integer), "0000/00")
        ' The three date items start from gintSTART_Date rather than from their item defaults,
        ' with the eight yyyymmdd digits grouped 4/2/2 and joined by slashes.
        txt25伝票日付From.Text = Format(gintSTART_Date, "0000/00/00")
        txt26入荷日付From.Text = Format(gintSTART_Date, "0000/00/00")
        txt27発注日付From.Text = Format(gintSTART_Date, "0000/00/00")
        ' The From box of the first spare item is cleared, while its To box below takes the item
        ' default.
        txt28ダミー1From.Text = Nothing
        txt29ダミー2From.Text = CType(gudt項目Data(C_ダミー2).mlngInitFrom, String)
        txt30ダミー3From.Text = CType(gudt項目Data(C_ダミー3).mlngInitFrom, String)


        '===>日付
        txt01日付To.Text = Format(gudt項目Data(C_日付).mlngInitTo, "0000/00/00")

        '===>時間
        txt02時間To.Text = Format(CType(Mid(Format(gintSTART_Time, "000000"), 1, 4), Integer), "00:00")

        '===>店舗
        If gintIni店舗 = 99999 Then
            ' The To box reads gintIni店舗, a different setting from the one used for the From box.
            ' Only 99999 falls back to the item default, so a 0 here is shown as "0". gintTenpo is
            ' not changed on this side.
            txt03店舗To.Text = CType(gudt項目Data(C_店舗).mlngInitTo, String)
        Else
            txt03店舗To.Text = CType(gintIni店舗, String)
        End If

        '===>大分類
        txt04大分類To.Text = CType(gudt項目Data(C_大分類).mlngInitTo, String)

        '===>分類
        txt05分類To.Text = CType(gudt項目Data(C_分類).mlngInitTo, String)

        '===>部門
        txt06部門To.Text = CType(gudt項目Data(C_部門).mlngInitTo, String)

        '===>仕入先
        txt07仕入To.Text = CType(gudt項目Data(C_仕入).mlngInitTo, String)

        '===>メーカー
        txt08メーカーTo.Text = CType(gudt項目Data(C_メーカー).mlngInitTo, String)

        '===>クラス
        txt09クラスTo.Text = CType(gudt項目Data(C_クラス).mlngInitTo, String)

        '===>商品
        txt10商品To.Text = CType(gudt項目Data(C_商品).mlngInitTo, String)

        '===>担当
        txt11担当To.Text = CType(gudt項目Data(C_担当).mlngInitTo, String)

        '===>顧客
        txt12顧客To.Text = CType(gudt項目Data(C_顧客).mlngInitTo, String)

        '===>客層
        txt13客層To.Text = CType(gudt項目Data(C_客層).mlngInitTo, String)

        '===>酒級
        txt14酒級To.Text = CType(gudt項目Data(C_酒級).mlngInitTo, String)

        '===>レジ番号
        txt15レジ番号To.Text = CType(gudt項目Data(C_レジ番号).mlngInitTo, String)

        '===>棚番号
        txt16棚番号To.Text = CType(gudt項目Data(C_棚番号).mlngInitTo, String)

        '===>端末番号
        txt17端末番号To.Text = CType(gudt項目Data(C_端末番号).mlngInitTo, String)

        '===>区分
        txt18区分To.Text = CType(gudt項目Data(C_区分).mlngInitTo, String)

        '===>振替区分
        txt19振替区分To.Text = CType(gudt項目Data(C_振替区分).mlngInitTo, String)

        '===>伝票ＮＯ
        txt20伝票番号To.Text = CType(gudt項目Data(C_伝票番号).mlngInitTo, String)

        '===>特売区分
        txt21特売To.Text = CType(gudt項目Data(C_特売).mlngInitTo, String)

        '===>委託区分
        txt22委託To.Text = CType(gudt項目Data(C_委託).mlngInitTo, String)

        ' Items 23 to 27 on the To side mirror the From side, so the year-month and the three date
        ' ranges open with both ends equal.
        txt23移動先店舗To.Text = CType(gudt項目Data(C_移動先店舗).mlngInitTo, String)
        txt24年月To.Text = Format(CType(Mid(gintSTART_Date, 1, 6), Integer), "0000/00")
        txt25伝票日付To.Text = Format(gintSTART_Date, "0000/00/00")
        txt26入荷日付To.Text = Format(gintSTART_Date, "0000/00/00")
        txt27発注日付To.Text = Format(gintSTART_Date, "0000/00/00")
        ' ### 20090126 ADD START ### 
        txt28ダミー1To.Text = CType(gudt項目Data(C_ダミー1).mlngInitTo, String)
        txt29ダミー2To.Text = CType(gudt項目Data(C_ダミー2).mlngInitTo, String)
        txt30ダミー3To.Text = CType(gudt項目Data(C_ダミー3).mlngInitTo, String)
        ' ### 20090126 ADD END ###


        lbl01日付NmFrom.Text = Nothing
        lbl01日付NmTo.Text = Nothing

        lbl02時間NmFrom.Text = Nothing
        lbl02時間NmTo.Text = Nothing

        ' Only the To store name is cleared here; the From label keeps the name set by the store
        ' lookup above.
        lbl03店舗NmTo.Text = Nothing

        lbl04大分類NmFrom.Text = Nothing
        lbl04大分類NmTo.Text = Nothing

        lbl05分類NmFrom.Text = Nothing
        lbl05分類NmTo.Text = Nothing

        lbl06部門NmFrom.Text = Nothing
        lbl06部門NmTo.Text = Nothing

        lbl07仕入NmFrom.Text = Nothing
        lbl07仕入NmTo.Text = Nothing

        lbl08メーカーNmFrom.Text = Nothing
        lbl08メーカーNmTo.Text = Nothing

        lbl09クラスNmFrom.Text = Nothing
        lbl09クラスNmTo.Text = Nothing

        lbl10商品NmFrom.Text = Nothing
        lbl10商品NmTo.Text = Nothing

        lbl11担当NmFrom.Text = Nothing
        lbl11担当NmTo.Text = Nothing

        lbl12顧客NmFrom.Text = Nothing
        lbl12顧客NmTo.Text = Nothing

        lbl13客層NmFrom.Text = Nothing
        lbl13客層NmTo.Text = Nothing

        lbl14酒級NmFrom.Text = Nothing
        lbl14酒級NmTo.Text = Nothing

        lbl15レジ番号NmFrom.Text = Nothing
        lbl15レジ番号NmTo.Text = Nothing

        lbl16棚番号NmFrom.Text = Nothing
        lbl16棚番号NmTo.Text = Nothing

        lbl17端末番号NmFrom.Text = Nothing
        lbl17端末番号NmTo.Text = Nothing

        lbl18区分NmFrom.Text = Nothing
        lbl18区分NmTo.Text = Nothing

        lbl19振替区分NmFrom.Text = Nothing
        lbl19振替区分NmTo.Text = Nothing

        lbl20伝票番号NmFrom.Text = Nothing
        lbl20伝票番号NmTo.Text = Nothing

        lbl21特売NmFrom.Text = Nothing
        lbl21特売NmTo.Text = Nothing

        lbl22委託NmFrom.Text = Nothing
        lbl22委託NmTo.Text = Nothing

        lbl23移動先店舗NmFrom.Text = Nothing
        lbl23移動先店舗NmTo.Text = Nothing

        lbl24年月NmFrom.Text = Nothing
        lbl24年月NmTo.Text = Nothing

        lbl25伝票日付NmFrom.Text = Nothing
        lbl25伝票日付NmTo.Text = Nothing

        lbl26入荷日付NmFrom.Text = Nothing
        lbl26入荷日付NmTo.Text = Nothing

        lbl27発注日付NmFrom.Text = Nothing
        lbl27発注日付NmTo.Text = Nothing

        ' ### 20090126 ADD START ###
        lbl28ダミー1NmFrom.Text = Nothing
        lbl28ダミー1NmTo.Text = Nothing

        lbl29ダミー2NmFrom.Text = Nothing
        lbl29ダミー2NmTo.Text = Nothing

        lbl30ダミー3NmFrom.Text = Nothing
        lbl30ダミー3NmTo.Text = Nothing
        ' ### 20090126 ADD END ###

        Fkey(F終了) = True
        ' Exit and cancel are enabled, and the four output keys start disabled. Every flag is set
        ' before subFkey_Function is called, so it sees the complete set at once.
        Fkey(F中止) = True

        Fkey(F印刷) = False
        Fkey(F即印刷) = False
        Fkey(FＰＤＦ) = False
        Fkey(FＣＳＶ) = False

        Fkey(F担当) = True
        Fkey(F設定) = True

        Call subFkey_Function()

        ' The cancel-check flag is reset on every initialisation, so a value from a previous pass
        ' does not carry over.
        mblnChk_Cancel = False

        'カーソルフィールドチェック
        mTxtBox.Focus()

        ' The first option of the first radio group is selected and the result grid is hidden
        ' until something shows it again.
        rbn1_1.Checked = True
        dgvBody.Visible = False

        'メモ欄表示
        subメモ設定(CInt(mTxtBox.Tag))


        ' 店舗ロックがある場合は、店舗ｃｂｏをいじれないようにする。
        If mintSyohnTenpoLock = 1 Then
            ' With the store lock set to 1, every store-range control is hidden and both boxes are
            ' forced to "0", overriding the values chosen above. gintTenpo and gstrTenpoNm keep
            ' whatever the earlier branch assigned.
            lbl03店舗.Visible = False
            txt03店舗From.Visible = False
            cbo03店舗_F.Visible = False
            lbl03店舗NmFrom.Visible = False
            lbl03店舗から.Visible = False
            txt03店舗To.Visible = False
            cbo03店舗_T.Visible = False
            lbl03店舗NmTo.Visible = False

            txt03店舗From.Text = "0"
            txt03店舗To.Text = "0"
            ' Moves focus forward from the hidden To box to the next tab-stop control, including
            ' nested controls and wrapping at the end, so focus is not left on a control the user
            ' cannot see.
            Me.SelectNextControl(txt03店舗To, True, True, True, True)
        End If

    End Sub
#End Region

#Region "$0.0　XML画面定義キャッチ"
    ''' <summary>
    ''' XML画面定義キャッチ処理
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub subXml_画面定義_Read()
        ' Declared outside the Try so the Catch block can close the reader.
        Dim objReader As StreamReader

        'キャッチする画面定義（XML地タスク）の指定
        mstrXml画面定義_File = gstrAPL_PATH & mstr画面定義_File

        ' The path is a plain string join, so gstrAPL_PATH needs its trailing separator. The
        ' reader is opened before the Try, so a missing or unreadable file throws out of this
        ' method instead of reaching the Catch below.
        objReader = New StreamReader(mstrXml画面定義_File, Shift_JIS)

        Try

            ' The reader is closed as soon as deserialization ends. The converted item data must
            ' exist before sub画面項目セット処理 runs, so the two calls keep this order. A failure in
            ' either call also lands in the Catch, where the second Close on an already closed
            ' reader has no effect.
            mXml画面定義 = CType(serializer.Deserialize(objReader), XmlData)
            objReader.Close()
            '
            'XMLデータを項目配列データに格納
            subXml_to_項目Data()
            '
            sub画面項目セット処理()

        Catch e As Exception

            Dim ObjCommDB As clsCommDB.mclsCommDB = gobjCommDB

            ' The message text is fetched through the shared database object, and it is shown only
            ' when FncGET_MSG returns True.
            If ObjCommDB.FncGET_MSG(90, 90) Then
                MsgBox(ObjCommDB.mstrMsg_1)
            End If

            ObjCommDB = Nothing

            objReader.Close()
            ' Closes the form itself, so a definition that fails to load ends the screen instead
            ' of leaving it half built.
            Close()

        End Try

    End Sub

    ''' <summary>
    ''' XMLデータを項目配列データに格納
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub subXml_to_項目Data()
        Dim strData() As String


        gudt項目Data(C_タイトル).mintHome = 14



        ' Each XML property is a comma-separated list converted into the field data at the given index.
        strData = Split(mXml画面定義.Xmlタイトル, ",")
        ' Split on an empty or Nothing property returns one empty element, so each converter
        ' always receives at least one element.
        Call sub各項目定義変換処理(strData, C_タイトル)

        strData = Split(mXml画面定義.Xml日付, ",")
        Call sub各項目定義変換処理(strData, C_日付)

        strData = Split(mXml画面定義.Xml時間, ",")
        Call sub各項目定義変換処理(strData, C_時間)

        strData = Split(mXml画面定義.Xml店舗, ",")
        Call sub各項目定義変換処理(strData, C_店舗)

        strData = Split(mXml画面定義.Xml大分類, ",")
        Call sub各項目定義変換処理(strData, C_大分類)

        strData = Split(mXml画面定義.Xml分類, ",")
        Call sub各項目定義変換処理(strData, C_分類)

        strData = Split(mXml画面定義.Xml部門, ",")
        Call sub各項目定義変換処理(strData, C_部門)

        strData = Split(mXml画面定義.Xml仕入, ",")
        Call sub各項目定義変換処理(strData, C_仕入)

        strData = Split(mXml画面定義.Xmlメーカー, ",")
        Call sub各項目定義変換処理(strData, C_メーカー)

        strData = Split(mXml画面定義.Xmlクラス, ",")
        Call sub各項目定義変換処理(strData, C_クラス)

        strData = Split(mXml画面定義.Xml商品, ",")
        Call sub各項目定義変換処理(strData, C_商品)

        strData = Split(mXml画面定義.Xml担当, ",")
        Call sub各項目定義変換処理(strData, C_担当)

        strData = Split(mXml画面定義.Xml顧客, ",")
        Call sub各項目定義変換処理(strData, C_顧客)

        strData = Split(mXml画面定義.Xml客層, ",")
        Call sub各項目定義変換処理(strData, C_客層)

        strData = Split(mXml画面定義.Xml酒級, ",")
        Call sub各項目定義変換処理(strData, C_酒級)

        strData = Split(mXml画面定義.Xmlレジ番号, ",")
        Call sub各項目定義変換処理(strData, C_レジ番号)

        strData = Split(mXml画面定義.Xml棚番号, ",")
        Call sub各項目定義変換処理(strData, C_棚番号)

        strData = Split(mXml画面定義.Xml端末番号, ",")
        Call sub各項目定義変換処理(strData, C_端末番号)

        strData = Split(mXml画面定義.Xml区分, ",")
        Call sub各項目定義変換処理(strData, C_区分)

        strData = Split(mXml画面定義.Xml振替区分, ",")
        Call sub各項目定義変換処理(strData, C_振替区分)

        strData = Split(mXml画面定義.Xml伝票番号, ",")
        Call sub各項目定義変換処理(strData, C_伝票番号)

        strData = Split(mXml画面定義.Xml特売, ",")
        Call sub各項目定義変換処理(strData, C_特売)

        strData = Split(mXml画面定義.Xml委託, ",")
        Call sub各項目定義変換処理(strData, C_委託)

        strData = Split(mXml画面定義.Xml移動先店舗, ",")
        Call sub各項目定義変換処理(strData, C_移動先店舗)

        strData = Split(mXml画面定義.Xml年月, ",")
        Call sub各項目定義変換処理(strData, C_年月)

        strData = Split(mXml画面定義.Xml伝票日付, ",")
        Call sub各項目定義変換処理(strData, C_伝票日付)


        strData = Split(mXml画面定義.Xml入荷日付, ",")
        Call sub各項目定義変換処理(strData, C_入荷日付)

        strData = Split(mXml画面定義.Xml発注日付, ",")
        Call sub各項目定義変換処理(strData, C_発注日付)

        strData = Split(mXml画面定義.Xmlダミー1, ",")
        Call sub各項目定義変換処理(strData, C_ダミー1)

        strData = Split(mXml画面定義.Xmlダミー2, ",")
        Call sub各項目定義変換処理(strData, C_ダミー2)

        strData = Split(mXml画面定義.Xmlダミー3, ",")
        Call sub各項目定義変換処理(strData, C_ダミー3)


        '帳票ヘッダー項目編集
        strData = Split(mXml画面定義.Xml帳票ヘッダー, ",")
        ' The report header list goes into its own string array rather than into gudt項目Data.
        Call sub帳票ヘッダー項目定義変換処理(strData)

        'ラジオボタン1
        strData = Split(mXml画面定義.Xmlラジオボタン1, ",")
        ' The two radio-button definitions use a separate converter, keyed by their own index
        ' constants.
        Call subラジオボタン定義変換処理(strData, C_ラジオボタン1)

        'ラジオボタン2
        strData = Split(mXml画面定義.Xmlラジオボタン2, ",")
        Call subラジオボタン定義変換処理(strData, C_ラジオボタン2)


    End Sub

    ''' <summary>
    ''' 帳票ヘッダー項目定義変換処理
    ''' </summary>
    ''' <param name="strData"></param>
    ''' <remarks></remarks>
    Private Sub sub帳票ヘッダー項目定義変換処理(ByVal strData() As String)

        ' Index into both the source list and the header array, which are kept the same length.
        Dim intIdx As Integer

        'カンマ区切り毎に帳票ヘッダー項目配列に格納
        For intIdx = 0 To strData.Length - 1
            ' ReDim Preserve grows the array one slot at a time and keeps earlier entries. The
            ' last pass sets the upper bound to strData.Length - 1, which also trims any longer
            ' array left from an earlier load.
            ReDim Preserve gstr帳票ヘッダ項目Data(intIdx)
            gstr帳票ヘッダ項目Data(intIdx) = strData(intIdx)
        Next

        '76項目目は"免税区分"と出力したい
        If Trim(gstr帳票ヘッダ項目Data(76)) = Nothing Then
            ' A blank or whitespace-only entry also gets this default. The header list must
            ' have at least 77 entries; a shorter list raises IndexOutOfRangeException, which
            ' reaches the Catch in subXml_画面定義_Read and closes the screen.
            gstr帳票ヘッダ項目Data(76) = "免税区分"
        End If

    End Sub
#End Region

End Class
