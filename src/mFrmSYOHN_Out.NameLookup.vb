' Builds the department range pickers and the shared name tables this form looks up. Each of the
' From and To department combos is bound to gdtbBumon. On dropdown it widens leftward over its
' code box, and on close or commit it shrinks back to the left and width saved in
' intSaveBumonLeft/intSaveBumonSize; this is why each DropDown must run before the restore. A
' committed choice copies the row's CD into the code box and NM into the label, then moves focus
' on. Each subGet…NM builds its table's schema and loads it only while the table has no columns,
' so repeat calls do nothing.
Partial Public Class mFrmSYOHN_Out
    Inherits System.Windows.Forms.Form

#Region "変数宣言"

    '=================================================
    ' 部門ComboBox.DropDown表示用保存変数
    '=================================================

#End Region

#Region "＜ コントロール生成処理(全体) ＞"

    ''' <summary>
    ''' 部門名コンボ生成
    ''' </summary>
    Private Sub subCbo06部門_FT_Set()

        ' Both combos bind to the shared gdtbBumon table, so subGetBumonNM must have built and
        ' filled it first, or there is no NM column to display.
        With Me.cbo06部門_F
            '----------------------
            ' データテーブル
            ' のデータをコンボに
            ' 流し込む
            '----------------------
            .DataSource = gdtbBumon
            .DisplayMember = "NM"
        End With

        With Me.cbo06部門_T
            '----------------------
            ' データテーブル
            ' のデータをコンボに
            ' 流し込む
            '----------------------
            .DataSource = gdtbBumon
            .DisplayMember = "NM"
        End With

    End Sub


    Private Sub cbo06部門_F_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo06部門_F.DropDown
        With Me.cbo06部門_F
            '----------------------
            ' ドロップダウン表示
            '----------------------
            '左座標
            intSaveBumonLeft = Me.cbo06部門_F.Left
            '幅
            intSaveBumonSize = Me.cbo06部門_F.Width
            ' Widens the combo leftward to the code box's left edge while its right edge stays put.
            .SetBounds(Me.txt06部門From.Left, _
                       .Top, intSaveBumonLeft - Me.txt06部門From.Left + .Size.Width, _
                       .Height)
            ' Shows up to 10 entries before the list scrolls.
            .MaxDropDownItems = 10

        End With
    End Sub

    Private Sub cbo06部門_F_DropDownClose(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo06部門_F.DropDownClosed
        With Me.cbo06部門_F
            '----------------------
            ' ドロップダウン消去
            '----------------------
            .SetBounds(intSaveBumonLeft, .Top, _
                       intSaveBumonSize, .Height)
            ' Redraws the combo at its restored, narrower size.
            .Refresh()
        End With

        ' Moves focus forward from the code box in tab order, counting only tab stops, including
        ' nested controls and wrapping at the end.
        SelectNextControl(Me.txt06部門From, True, True, True, True)

    End Sub

    Private Sub cbo06部門_F_SelectionChangeCommited(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo06部門_F.SelectionChangeCommitted
        Dim dr As DataRow

        ' The combo is bound directly to gdtbBumon, so SelectedIndex is also the row index; a
        ' SelectedIndex of -1 would make Rows throw.
        dr = gdtbBumon.Rows(Me.cbo06部門_F.SelectedIndex)
        With Me.cbo06部門_F
            '----------------------
            ' ドロップダウン消去
            '----------------------
            .SetBounds(intSaveBumonLeft, .Top, _
                       intSaveBumonSize, .Height)
            .Refresh()
        End With

        ' The code box gets CD with no leading zeros and at least one digit, e.g. 7 becomes "7",
        ' 1234 becomes "1234"; the label gets the matching name.
        Me.txt06部門From.Text = Format(CLng(dr("CD")), "####0")
        Me.lbl06部門NmFrom.Text = dr("NM").ToString

        SelectNextControl(Me.txt06部門From, True, True, True, True)
    End Sub

    Private Sub cbo06部門_T_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo06部門_T.DropDown
        With Me.cbo06部門_T
            '----------------------
            ' ドロップダウン表示
            '----------------------
            '左座標
            intSaveBumonLeft = Me.cbo06部門_T.Left
            '幅
            intSaveBumonSize = Me.cbo06部門_T.Width
            ' Same widening as the From combo, measured from the To code box.
            .SetBounds(Me.txt06部門To.Left, _
                       .Top, intSaveBumonLeft - Me.txt06部門To.Left + .Size.Width, _
                       .Height)
            .MaxDropDownItems = 10

        End With
    End Sub

    Private Sub cbo06部門_T_DropDownClosed(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo06部門_T.DropDownClosed
        With Me.cbo06部門_T
            '----------------------
            ' ドロップダウン消去
            '----------------------
            .SetBounds(intSaveBumonLeft, .Top, _
                       intSaveBumonSize, .Height)
            ' Redraws the To combo at the left and width saved by its DropDown handler.
            .Refresh()
        End With

        SelectNextControl(Me.txt06部門To, True, True, True, True)
    End Sub

    Private Sub cbo06部門_T_SelectionChangeCommited(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo06部門_T.SelectionChangeCommitted
        Dim dr As DataRow

        ' Same row-index lookup as the From combo, into the same shared table.
        dr = gdtbBumon.Rows(Me.cbo06部門_T.SelectedIndex)
        With Me.cbo06部門_T
            '----------------------
            ' ドロップダウン消去
            '----------------------
            .SetBounds(intSaveBumonLeft, .Top, _
                       intSaveBumonSize, .Height)
            .Refresh()
        End With

        ' Fills the To code box and name label from the chosen row; CD is converted to Integer
        ' before formatting.
        Me.txt06部門To.Text = Format(CInt(dr("CD")), "####0")
        Me.lbl06部門NmTo.Text = dr("NM").ToString

        SelectNextControl(Me.txt06部門To, True, True, True, True)

    End Sub
	''' <summary>
	''' 店舗名称取得
	''' </summary>
	Public Sub subGetTenpoNM()

		' One slot, because the key is the single CD column.
		Dim dc(0) As DataColumn
		Dim strJ As String = ""

		'----------------------
		' テーブルが生成済みの
		' 場合は読込みを行わない
		'----------------------
		If gdtbTenpo.Columns.Count <> 0 Then Exit Sub

		' キー設定
		dc(0) = gdtbTenpo.Columns.Add("CD", GetType(Integer))
		' Makes CD unique in the table, so a duplicate CD during the load raises a
		' ConstraintException, and lookups by code can use Rows.Find.
		gdtbTenpo.PrimaryKey = dc

		'その他データテーブルを設定
		gdtbTenpo.Columns.Add("NM", GetType(String))

		'データセット
		With gobjTenpo
			' The company code from the configuration is set on the loader before it fills the
			' table.
			.mintKAISYA = gintIni会社
			'名称を読み込む
			.fncSQL_DataTable_Index_Get(gdtbTenpo)
		End With
	End Sub

	''' <summary>
	''' メーカー_大分類名称取得
	''' </summary>
	Private Sub subGetDbnriNM()

		Dim dc(0) As DataColumn
		Dim strJ As String = ""

		'----------------------
		' テーブルが生成済みの
		' 場合は読込みを行わない
		'----------------------
		If gdtbDbnri.Columns.Count <> 0 Then Exit Sub

		' キー設定
		dc(0) = gdtbDbnri.Columns.Add("CD", GetType(Integer))
		' Same single CD key as the store table; each loader below follows this pattern with its
		' own shared table and loader object.
		gdtbDbnri.PrimaryKey = dc

		'その他データテーブルを設定
		gdtbDbnri.Columns.Add("NM", GetType(String))

		'データセット
		With gobjDbnri
			.mintKAISYA = gintIni会社
			'名称を読み込む
			.fncSQL_DataTable_Index_Get(gdtbDbnri)
		End With
	End Sub

	'メーカー_分類名称取得
	Private Sub subGetBunriNM()

		Dim dc(0) As DataColumn
		Dim strJ As String = ""

		'----------------------
		' テーブルが生成済みの
		' 場合は読込みを行わない
		'----------------------
		If gdtbBunri.Columns.Count <> 0 Then Exit Sub

		' キー設定
		dc(0) = gdtbBunri.Columns.Add("CD", GetType(Integer))
		gdtbBunri.PrimaryKey = dc

		'その他データテーブルを設定
		gdtbBunri.Columns.Add("NM", GetType(String))

		'データセット
		With gobjBunri
			.mintKAISYA = gintIni会社
			'名称を読み込む
			.fncSQL_DataTable_Index_Get(gdtbBunri)
		End With
	End Sub

	''' <summary>
	''' 部門名称取得
	''' </summary>
	Private Sub subGetBumonNM()

		Dim dc(0) As DataColumn
		Dim strJ As String = ""

		'----------------------
		' テーブルが生成済みの
		' 場合は読込みを行わない
		'----------------------
		If gdtbBumon.Columns.Count <> 0 Then Exit Sub

		' キー設定
		dc(0) = gdtbBumon.Columns.Add("CD", GetType(Integer))
		gdtbBumon.PrimaryKey = dc

		'その他データテーブルを設定
		gdtbBumon.Columns.Add("NM", GetType(String))

		'データセット
		With gobjBumon
			' This loader's company member is spelled mintKaisya, not mintKAISYA as on the store
			' loader.
			.mintKaisya = gintIni会社
			'名称を読み込む
			.fncSQL_DataTable_Index_Get(gdtbBumon)
		End With
	End Sub

	''' <summary>
	''' 仕入先名称取得
	''' </summary>
	Private Sub subGetSiireNM()

		Dim dc(0) As DataColumn
		Dim strJ As String = ""

		'----------------------
		' テーブルが生成済みの
		' 場合は読込みを行わない
		'----------------------
		If gdtbSiire.Columns.Count <> 0 Then Exit Sub

		' キー設定
		dc(0) = gdtbSiire.Columns.Add("CD", GetType(Integer))
		gdtbSiire.PrimaryKey = dc

		'その他データテーブルを設定
		gdtbSiire.Columns.Add("NM", GetType(String))

		'データセット
		With gobjSiire
			.mintKAISYA = gintIni会社
			'名称を読み込む
			.fncSQL_DataTable_Index_Get(gdtbSiire)
		End With
	End Sub

	''' <summary>
	''' メーカー名称取得
	''' </summary>
	Private Sub subGetMakerNM()

		Dim dc(0) As DataColumn
		Dim strJ As String = ""

		'----------------------
		' テーブルが生成済みの
		' 場合は読込みを行わない
		'----------------------
		If gdtbMaker.Columns.Count <> 0 Then Exit Sub

		' キー設定
		dc(0) = gdtbMaker.Columns.Add("CD", GetType(Integer))
		gdtbMaker.PrimaryKey = dc

		'その他データテーブルを設定
		gdtbMaker.Columns.Add("NM", GetType(String))

		'データセット
		With gobjMaker
			.mintKaisya = gintIni会社
			'名称を読み込む
			.fncSQL_DataTable_Index_Get(gdtbMaker)
		End With
	End Sub

	''' <summary>
	''' 商品クラス名称取得
	''' </summary>
	Private Sub subGetClassNM()

		Dim dc(0) As DataColumn
		Dim strJ As String = ""

		'----------------------
		' テーブルが生成済みの
		' 場合は読込みを行わない
		'----------------------
		If gdtbClass.Columns.Count <> 0 Then Exit Sub

		' キー設定
		dc(0) = gdtbClass.Columns.Add("CD", GetType(Integer))
		gdtbClass.PrimaryKey = dc

		'その他データテーブルを設定
		gdtbClass.Columns.Add("NM", GetType(String))

		'データセット
		With gobjClass
			.mintKaisya = gintIni会社
			'名称を読み込む
			.fncSQL_DataTable_Index_Get(gdtbClass)
		End With
	End Sub

	''' <summary>
	''' 担当者名称取得
	''' </summary>
	Private Sub subGetTantoNM()

		Dim dc(0) As DataColumn
		Dim strJ As String = ""

		'----------------------
		' テーブルが生成済みの
		' 場合は読込みを行わない
		'----------------------
		If gdtbTanto.Columns.Count <> 0 Then Exit Sub

		' キー設定
		dc(0) = gdtbTanto.Columns.Add("CD", GetType(Long))
		' The staff code column is Long, while most other tables here use Integer for CD.
		gdtbTanto.PrimaryKey = dc

		'その他データテーブルを設定
		gdtbTanto.Columns.Add("NM", GetType(String))

		'データセット
		With gobjTanto
			.mintKAISYA = gintIni会社
			'名称を読み込む
			.fncSQL_DataTable_Index_Get(gdtbTanto)
		End With
	End Sub

	''' <summary>
	''' ＰＯＳ登録
	''' </summary>
	Private Sub subGetRegmfNM()

		' Two slots for a key made of store and code.
		Dim dc(1) As DataColumn
		Dim strJ As String = ""

		'----------------------
		' テーブルが生成済みの
		' 場合は読込みを行わない
		'----------------------
		If gdtbRegmf.Columns.Count <> 0 Then Exit Sub

		' キー設定
		dc(0) = gdtbRegmf.Columns.Add("TENPO", GetType(Integer))
		dc(1) = gdtbRegmf.Columns.Add("CD", GetType(Integer))
		' Composite key: the same CD may appear once per TENPO, and only the pair has to be
		' unique.
		gdtbRegmf.PrimaryKey = dc

		'その他データテーブルを設定
		gdtbRegmf.Columns.Add("NM", GetType(String))

		'データセット
		With gobjRegmf
			.mintKaisya = gintIni会社
			'名称を読み込む
			.fncSQL_DataTable_Index_Get(gdtbRegmf)
		End With
	End Sub

	''' <summary>
	''' 消費税率マスタ
	''' </summary>
	Private Sub subGetSnameNM()

		Dim dc(1) As DataColumn
		Dim strJ As String = ""

		'----------------------
		' テーブルが生成済みの
		' 場合は読込みを行わない
		'----------------------
		If gdtbSname.Columns.Count <> 0 Then Exit Sub

		' キー設定
		dc(0) = gdtbSname.Columns.Add("MAIN", GetType(Integer))
		' Composite key of MAIN (Integer) and SUB (Long); the pair must be unique.
		dc(1) = gdtbSname.Columns.Add("SUB", GetType(Long))
		gdtbSname.PrimaryKey = dc

		'その他データテーブルを設定
		gdtbSname.Columns.Add("NM", GetType(String))

		'データセット
		With gobjSname
			.mintKaisya = gintIni会社
			'名称を読み込む
			.fncSQL_DataTable_Index_Get(gdtbSname)
		End With
	End Sub

#End Region

	''' <summary>
	''' Every field is a String, so any dates, times, codes and radio-button states are held as
	''' text.
	''' </summary>
	Public Structure XmlData
		Dim Xml名称 As String
		Dim Xmlタイトル As String
		Dim Xml日付 As String
		Dim Xml時間 As String
		Dim Xml店舗 As String
		Dim Xml大分類 As String
		Dim Xml分類 As String
		Dim Xml部門 As String
		Dim Xml仕入 As String
		Dim Xmlメーカー As String
		Dim Xmlクラス As String
		Dim Xml商品 As String
		Dim Xml担当 As String
		Dim Xml顧客 As String
		Dim Xml客層 As String
		Dim Xml酒級 As String
		Dim Xmlレジ番号 As String
		Dim Xml棚番号 As String
		Dim Xml端末番号 As String
		Dim Xml区分 As String
		Dim Xml振替区分 As String
		Dim Xml伝票番号 As String
		Dim Xml特売 As String
		Dim Xml委託 As String
		Dim Xml移動先店舗 As String
		Dim Xml年月 As String
		Dim Xml伝票日付 As String
		Dim Xml入荷日付 As String
		Dim Xml発注日付 As String
		Dim Xmlダミー1 As String
		Dim Xmlダミー2 As String
		Dim Xmlダミー3 As String
		Dim Xml帳票ヘッダー As String
		Dim Xmlラジオボタン1 As String
		Dim Xmlラジオボタン2 As String

	End Structure
End Class
