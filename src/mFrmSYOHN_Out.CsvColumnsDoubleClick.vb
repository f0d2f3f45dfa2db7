' Decides which output columns are enabled, opens a lookup when a code-range box is
' double-clicked, and loads a supplier and EOS code table keyed by store and product. fnc有効Flag判定2
' maps a column of gDBTable, by its name, to one slot of the shared gbln有効 flag array. Each
' From/To double-click handler stores a category constant in the form-level intTag and passes it
' to subHome_Key_Down. SubEOSCD_初期処理 builds the schema of gdtbEOSCD before filling it, and
' Rows.Find depends on that order because it needs the primary key set by SubEOSCD_Table_Set.
Partial Public Class mFrmSYOHN_Out
    Inherits System.Windows.Forms.Form

    ':機能　：有効フラグの判定
    Private Function fnc有効Flag判定2(ByVal intCol As Integer) As Boolean

        ' The column is chosen by its position in gDBTable. intCol must be a valid index of
        ' gDBTable.Columns, or the indexer throws.
        Select Case gDBTable.Columns(intCol).ColumnName

            ' Each Case reads one slot of gbln有効 and returns True only when that slot is set. A
            ' False slot falls out of the Select to the final Return False. For example, a column
            ' named KANA returns the value of gbln有効(6). Slots are reached either by a literal
            ' index or through named constants such as C_売上_T.
            Case "CD"
                'コード管理
                If gbln有効(3) Then Return True

            Case "SCD"
                '副コード
                If gbln有効(4) Then Return True

            Case "NM"
                '漢字コード
                If gbln有効(5) Then Return True

            Case "KANA"
                'かな
                If gbln有効(6) Then Return True

            Case "KIKAKU"
                '規格
                If gbln有効(7) Then Return True

            Case "CLASS"
                'クラス
                If gbln有効(10) Then Return True

            Case "BUMON"
                '部門コード
                If gbln有効(8) Then Return True

            Case "MAKER"
                'メーカーコード
                If gbln有効(9) Then Return True

            Case "TEIKA"
                '定価
                If gbln有効(30) Then Return True

            Case "IDKIN"
                '基準原価
                If gbln有効(31) Then Return True

            Case "URITAX"
                '売上率
                If gbln有効(15) Then Return True

            Case "SIRTAX"
                '仕入率
                If gbln有効(16) Then Return True

            Case "ITAK"
                '委託
                If gbln有効(17) Then Return True

            Case "SETKUB"
                '単品区分
                If gbln有効(18) Then Return True

            Case "MIX"
                If gbln有効(22) Then Return True

            Case "TANABAN"
                '棚番
                If gbln有効(23) Then Return True

            Case "SYUKYU"
                '出荷日数
                If gbln有効(25) Then Return True

            Case "DOSUU"
                '入荷日数
                If gbln有効(26) Then Return True

            Case "YOURYOU"
                '容量
                If gbln有効(27) Then Return True

            Case "IRISUU"
                '入数
                If gbln有効(28) Then Return True

            Case "TANI"
                '単位
                If gbln有効(29) Then Return True

            Case "TANTO"
                '担当者番号
                If gbln有効(24) Then Return True

            Case "REPOT"
                'レポート対象
                If gbln有効(11) Then Return True

            ' SIIRE1, SIIRENM1 and EOSCD1 all read slot 32, so one flag enables or disables the
            ' three columns together. The groups ending in 2 and 3 do the same with slots 41 and
            ' 46.
            Case "SIIRE1"
                'インデックス店舗,仕入先
                If gbln有効(32) Then Return True

            Case "SIIRENM1"
                '仕入先名1
                If gbln有効(32) Then Return True

            Case "EOSCD1"
                'EOSCD
                If gbln有効(32) Then Return True

            Case "UKINS1"
                '売上原価(消費税込)
                If gbln有効(C_発注_T) Then Return True

            Case "UKIN1"
                '売上原価(消費税別)
                If gbln有効(C_売上_T) Then Return True

            Case "DKINS1"
                '売上金額(消費税込)
                If gbln有効(35) Then Return True

            Case "DKIN1"
                '売上金額(消費税別)
                If gbln有効(C_仕入_T) Then Return True


            Case "TUKINS"
                '移動原価(消費税込)
                If gbln有効(37) Then Return True


            Case "TUKIN"
                '移動原価(消費税別)
                If gbln有効(C_移動_T) Then Return True

            Case "TDKINS"
                '棚卸売価(消費税込)
                If gbln有効(C_棚卸_T) Then Return True


            Case "TDKIN"
                '棚卸売価(消費税別)
                If gbln有効(40) Then Return True

            Case "SIIRE2"
                'インデックス店舗,仕入先
                If gbln有効(41) Then Return True

            Case "SIIRENM2"
                '仕入先名2
                If gbln有効(41) Then Return True

            Case "EOSCD2"
                'EOSCD
                If gbln有効(41) Then Return True

            Case "UKINS2"
                '売上原価(消費税込)
                If gbln有効(42) Then Return True

            Case "UKIN2"
                '売上原価(消費税別)
                If gbln有効(43) Then Return True

            Case "DKINS2"
                '売上金額(消費税込)
                If gbln有効(44) Then Return True

            Case "DKIN2"
                '売上金額(消費税別)
                If gbln有効(45) Then Return True

            Case "SIIRE3"
                '仕入先3
                If gbln有効(46) Then Return True

            Case "SIIRENM3"
                '仕入先名3
                If gbln有効(46) Then Return True

            Case "EOSCD3"
                'EOSCD
                If gbln有効(46) Then Return True

            Case "UKINS3"
                '売上原価(消費税込)
                If gbln有効(47) Then Return True

            Case "UKIN3"
                '売上原価(消費税別)
                If gbln有効(48) Then Return True

            Case "DKINS3"
                '売上金額(消費税込)
                If gbln有効(49) Then Return True

            Case "DKIN3"
                '売上金額(消費税別)
                If gbln有効(50) Then Return True

            Case "HINBAN"
                '品番(管理)
                If gbln有効(12) Then Return True

            Case "COLOR"
                '色番(管理)
                If gbln有効(13) Then Return True

            Case "SSIZE"
                'サイズ(管理)
                If gbln有効(14) Then Return True

            Case "COLONO"
                '色番
                If gbln有効(57) Then Return True

            Case "SIZENO"
                'サイズ
                If gbln有効(58) Then Return True

            Case "KISETU"
                '季設
                If gbln有効(59) Then Return True

            Case "GENKA"
                '原価
                If gbln有効(60) Then Return True

            Case "PRES"
                '(税抜き)売価
                If gbln有効(61) Then Return True

            Case "NKUBN1"
                '発注区分１
                If gbln有効(19) Then Return True

            Case "NKUBN2"
                '発注区分２
                If gbln有効(20) Then Return True

            Case "PBAISU"
                If gbln有効(21) Then Return True

            Case "KIKAKCD1"
                '企画コード1
                If gbln有効(62) Then Return True

            Case "KIKAKCD2"
                '企画コード2
                If gbln有効(63) Then Return True

            Case "KIKAKCD3"
                '企画コード3
                If gbln有効(64) Then Return True

            Case "KIKAKCD4"
                '企画コード4
                If gbln有効(65) Then Return True

            Case "KIKAKCD5"
                '企画コード5
                If gbln有効(66) Then Return True

            Case "KIKAKCD6"
                '企画コード6
                If gbln有効(67) Then Return True

            Case "KUKIN1"
                '課税売上額1
                If gbln有効(51) Then Return True

            Case "KUKIN2"
                '課税売上額2
                If gbln有効(52) Then Return True

            Case "KUKIN3"
                '課税売上額3
                If gbln有効(53) Then Return True

            ' HINKUBN1 and HINKUBN2 share slot 69, so they are always enabled or disabled as a
            ' pair.
            Case "HINKUBN1" '「多税率」追加
                '品区分1
                If gbln有効(69) Then Return True

            Case "HINKUBN2" '「多税率」追加
                '品区分2
                If gbln有効(69) Then Return True

            Case "UDATE"
                '更新年月日'
                If gbln有効(54) Then Return True

            Case "SSDATE"
                ' 販売開始年月日'
                If gbln有効(55) Then Return True

            Case "ESDATE"
                ' 販売終了年月日'
                If gbln有効(56) Then Return True

            Case "OPEN1"
                ' 開催 '
                If gbln有効(73) Then Return True

            Case "KINKYU"
                ' 緊急'
                If gbln有効(74) Then Return True

            ' MENKUBN reads slot 108, so gbln有効 needs at least 109 elements whenever this column
            ' is present, or the index throws.
            Case "MENKUBN"
                ' 免区分'
                If gbln有効(108) Then Return True

        End Select

        ' Reached for any column name not listed above and for any listed name whose flag is
        ' False, so unknown columns count as disabled.
        Return False

    End Function

    ''' <summary>
    ''' Every handler below follows the same two steps: it records the lookup category in the
    ''' form-level intTag, then passes that same value to subHome_Key_Down. The From and To boxes of
    ''' a pair set the identical constant, and sender is not forwarded, so both boxes make the same
    ''' call. For example, double-clicking either txt03店舗From or txt03店舗To calls
    ''' subHome_Key_Down(C_店舗).
    ''' </summary>
    Private Sub txt03店舗From_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt03店舗From.DoubleClick
        intTag = C_店舗
        subHome_Key_Down(intTag)
    End Sub

    Private Sub txt03店舗To_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt03店舗To.DoubleClick
        intTag = C_店舗
        subHome_Key_Down(intTag)
    End Sub

    Private Sub txt04大分類From_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt04大分類From.DoubleClick
        intTag = C_大分類
        subHome_Key_Down(intTag)
    End Sub

    Private Sub txt04大分類To_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt04大分類To.DoubleClick
        intTag = C_大分類
        subHome_Key_Down(intTag)
    End Sub

    Private Sub txt05分類From_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt05分類From.DoubleClick
        intTag = C_分類
        subHome_Key_Down(intTag)
    End Sub

    Private Sub txt05分類To_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt05分類To.DoubleClick
        intTag = C_分類
        subHome_Key_Down(intTag)
    End Sub

    Private Sub txt06部門From_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt06部門From.DoubleClick
        intTag = C_部門
        subHome_Key_Down(intTag)
    End Sub

    Private Sub txt06部門To_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt06部門To.DoubleClick
        intTag = C_部門
        subHome_Key_Down(intTag)
    End Sub

    Private Sub txt07仕入From_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt07仕入From.DoubleClick
        intTag = C_仕入
        subHome_Key_Down(intTag)
    End Sub

    ''' <summary>
    ''' Same steps as the From handler; intTag is left holding C_仕入 after the call returns.
    ''' </summary>
    Private Sub txt07仕入To_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt07仕入To.DoubleClick


        intTag = C_仕入
        subHome_Key_Down(intTag)
    End Sub

    Private Sub txt08メーカーFrom_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt08メーカーFrom.DoubleClick
        intTag = C_メーカー
        subHome_Key_Down(intTag)
    End Sub

    Private Sub txt08メーカーTo_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt08メーカーTo.DoubleClick
        intTag = C_メーカー
        subHome_Key_Down(intTag)
    End Sub


    Private Sub txt09クラスFrom_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt09クラスFrom.DoubleClick
        intTag = C_クラス
        subHome_Key_Down(intTag)
    End Sub

    Private Sub txt09クラスTo_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt09クラスTo.DoubleClick
        intTag = C_クラス
        subHome_Key_Down(intTag)
    End Sub

    Private Sub txt10商品From_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt10商品From.DoubleClick
        intTag = C_商品
        subHome_Key_Down(intTag)
    End Sub

    Private Sub txt10商品To_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt10商品To.DoubleClick
        intTag = C_商品
        subHome_Key_Down(intTag)
    End Sub

    Private Sub txt11担当From_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt11担当From.DoubleClick
        intTag = C_担当
        subHome_Key_Down(intTag)
    End Sub

    Private Sub txt11担当To_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt11担当To.DoubleClick
        intTag = C_担当
        subHome_Key_Down(intTag)
    End Sub

    Private Sub txt12顧客From_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt12顧客From.DoubleClick
        intTag = C_顧客
        subHome_Key_Down(intTag)
    End Sub

    Private Sub txt12顧客To_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt12顧客To.DoubleClick
        intTag = C_顧客
        subHome_Key_Down(intTag)
    End Sub

    Private Sub txt15レジ番号From_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt15レジ番号From.DoubleClick
        intTag = C_レジ番号
        subHome_Key_Down(intTag)
    End Sub

    Private Sub txt15レジ番号To_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt15レジ番号To.DoubleClick
        intTag = C_レジ番号
        subHome_Key_Down(intTag)
    End Sub

    ''' <summary>
    ''' The destination-store pair uses its own category constant, C_移動先店舗, separate from the C_店舗
    ''' used by the store boxes.
    ''' </summary>
    Private Sub txt23移動先店舗From_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt23移動先店舗From.DoubleClick
        intTag = C_移動先店舗
        subHome_Key_Down(intTag)
    End Sub

    Private Sub txt23移動先店舗To_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt23移動先店舗To.DoubleClick
        intTag = C_移動先店舗
        subHome_Key_Down(intTag)
    End Sub

#Region "マスター汎用情報"
    ''' <summary>
    ''' Runs the schema step before the data step. Reversing them would leave gdtbEOSCD without a
    ''' primary key, and Rows.Find in SubEOSCD_Table_Get would throw.
    ''' </summary>
    Private Sub SubEOSCD_初期処理()

        'テーブル設定
        SubEOSCD_Table_Set()

        'データセット
        SubEOSCD_Table_Get()

    End Sub

    ':機能　：マスター汎用情報テーブルセット
    Private Sub SubEOSCD_Table_Set()

        ' An upper bound of 1 gives a two-element array, one slot per primary key column: TENPO at
        ' 0 and SYOHN at 1.
        Dim dcArr As DataColumn() = New DataColumn(1) {}

        'テーブル設定済みの場合
        If gdtbEOSCD.Columns.Count <> 0 Then
            ' Any existing column means the schema is already built, so repeat calls leave
            ' gdtbEOSCD unchanged. Without this check they would try to add duplicate column
            ' names, which DataColumnCollection.Add rejects.
            Exit Sub
        End If

        'テーブルに列を追加してGatewayテーブルにマッピング
        dcArr(0) = gdtbEOSCD.Columns.Add("TENPO", GetType(Integer))
        ' Columns.Add returns the new DataColumn, which is kept in dcArr so those same column
        ' objects become the key.
        dcArr(1) = gdtbEOSCD.Columns.Add("SYOHN", GetType(Long))

        ' Rows created with NewRow start with 0 in each column that has this default, before any
        ' value is assigned.
        gdtbEOSCD.Columns("TENPO").DefaultValue = 0
        gdtbEOSCD.Columns("SYOHN").DefaultValue = 0

        'プライマリーキー指定
        gdtbEOSCD.PrimaryKey = dcArr

        ' SIIRE and EOSCD are added after the key is set and are plain data columns, not part of
        ' the key.
        gdtbEOSCD.Columns.Add("SIIRE", GetType(Integer))
        gdtbEOSCD.Columns("SIIRE").DefaultValue = 0
        gdtbEOSCD.Columns.Add("EOSCD", GetType(Long))
        gdtbEOSCD.Columns("EOSCD").DefaultValue = 0

    End Sub

    ':機能　：マスター汎用情報テーブルデータセット
    Private Sub SubEOSCD_Table_Get()

        'ＤＢテーブルセット
        Dim dtb As New DataTable
        ' dtb receives the query result. drwResult is either the existing row with the same key or
        ' a new row for gdtbEOSCD.
        Dim dtr As DataRow, drwResult As DataRow
        Dim i As Integer, intTENPO As Integer, intSIIRE As Integer, lngJAN As Long, lngEOSCD As Long
        Dim objKEY As Object() = New Object(1) {}

        With gobjEOSCD

            ' Set before the fetch call below, so the company value is in place when
            ' fncSQL_DataTable_Index_Get runs.
            .mintKaisya = gintIni会社

            '汎用情報取得
            If .fncSQL_DataTable_Index_Get(dtb) Then

                '取得データチェック
                For i = 0 To dtb.Rows.Count - 1

                    '取得したレコードをセット
                    dtr = dtb.Rows(i)
                    ' Each field is converted with CInt or CLng. A DBNull or non-numeric value in
                    ' TENPO, JAN, SIIRE or EOSCD makes the conversion throw and stops the loop.
                    ' When the fetch returns False, the loop never runs and gdtbEOSCD keeps
                    ' whatever rows it already had.
                    intTENPO = CInt(dtr.Item("TENPO"))
                    lngJAN = CLng(dtr.Item("JAN"))
                    intSIIRE = CInt(dtr.Item("SIIRE"))
                    lngEOSCD = CLng(dtr.Item("EOSCD"))

                    ' The key is built in primary-key order, store then product, with the source
                    ' column JAN filling the SYOHN position. objKEY is reused for every row and
                    ' overwritten before each lookup.
                    objKEY(0) = intTENPO
                    objKEY(1) = lngJAN

                    ' Find matches both key values against TENPO and SYOHN. For example, if a
                    ' record with TENPO 1 and JAN 100 follows an earlier record with the same
                    ' pair, Find returns that earlier row and the code takes the Else branch.
                    drwResult = gdtbEOSCD.Rows.Find(objKEY)

                    '一致キーがない場合(mdatマスターWHERE検索とタイプが異なっています)
                    If drwResult Is Nothing Then

                        ' NewRow only builds a detached row. It joins the table, and becomes
                        ' findable by later iterations, once Rows.Add runs.
                        drwResult = gdtbEOSCD.NewRow

                        drwResult("TENPO") = intTENPO
                        drwResult("SYOHN") = lngJAN
                        drwResult("SIIRE") = intSIIRE
                        drwResult("EOSCD") = lngEOSCD

                        'テーブルに追加
                        gdtbEOSCD.Rows.Add(drwResult)

                    Else
                        ' On a repeated store and product pair, the first record stays and the
                        ' later one is discarded, with one message box per duplicate. Rows already
                        ' in gdtbEOSCD before this call are kept, so they also count as matches.
                        MessageBox.Show("該当するデータが2件以上見つかりました", _
                                        "SUBEOSCD_TABLE_GET", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    End If

                Next

            End If

        End With

    End Sub
#End Region

End Class
