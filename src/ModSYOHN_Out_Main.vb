''' <summary>
''' 商品マスタ出力処理の共通定義（グローバル変数・定数・構造体）
''' </summary>
Public Module ModSYOHN_Out_Main

#Region "定数"
    'プログラムＩＤ
    Public gstrPGMID As String = "SYOHN_Out"
    'プログラムバージョン
    Public gstrVER As String

    '画面項目（有効フラグ）の最大数
    Public Const gintMax画面項目 As Integer = 108

    '出力項目（有効フラグの番号）：subNewSQL_Set の Case 順に昇順、列はこの順に並ぶ
    Public Const EXC_ＣＤ As Integer = 3
    ''' <summary>
    ''' The numbers 3 to 72 run without gaps. A new item needs a number not yet used and no higher
    ''' than gintMax画面項目, or it falls outside a flag array sized to that bound.
    ''' </summary>
    Public Const EXC_併売ｺｰﾄﾞ As Integer = 4
    Public Const EXC_名称 As Integer = 5
    Public Const EXC_カナ As Integer = 6
    Public Const EXC_規格 As Integer = 7
    Public Const EXC_クラス As Integer = 8
    Public Const EXC_部門 As Integer = 9
    Public Const EXC_メーカー As Integer = 10
    Public Const EXC_定価 As Integer = 11
    Public Const EXC_ID金額 As Integer = 12
    Public Const EXC_売上税区分 As Integer = 13
    Public Const EXC_仕入税区分 As Integer = 14
    Public Const EXC_委託区分 As Integer = 15
    Public Const EXC_取引区分 As Integer = 16
    Public Const EXC_MIX区分 As Integer = 17
    Public Const EXC_棚番号 As Integer = 18
    Public Const EXC_主古区分 As Integer = 19
    Public Const EXC_導入日 As Integer = 20
    Public Const EXC_計画数 As Integer = 21
    Public Const EXC_入数 As Integer = 22
    Public Const EXC_単位 As Integer = 23
    Public Const EXC_担当 As Integer = 24
    Public Const EXC_発注先 As Integer = 25
    Public Const EXC_仕入先1 As Integer = 26
    Public Const EXC_発注金1 As Integer = 27
    Public Const EXC_売上金1 As Integer = 28
    Public Const EXC_受注金1 As Integer = 29
    Public Const EXC_仕入金1 As Integer = 30
    Public Const EXC_特売仕入金1 As Integer = 31
    Public Const EXC_移動金1 As Integer = 32
    Public Const EXC_棚卸金1 As Integer = 33
    Public Const EXC_処理金1 As Integer = 34
    Public Const EXC_仕入先2 As Integer = 35
    Public Const EXC_発注金2 As Integer = 36
    Public Const EXC_売上金2 As Integer = 37
    Public Const EXC_受注金2 As Integer = 38
    Public Const EXC_仕入金2 As Integer = 39
    Public Const EXC_仕入先3 As Integer = 40
    Public Const EXC_発注金3 As Integer = 41
    Public Const EXC_売上金3 As Integer = 42
    Public Const EXC_受注金3 As Integer = 43
    Public Const EXC_仕入金3 As Integer = 44
    Public Const EXC_品番 As Integer = 45
    Public Const EXC_色 As Integer = 46
    Public Const EXC_サイズ As Integer = 47
    Public Const EXC_色NO As Integer = 48
    Public Const EXC_サイズNO As Integer = 49
    Public Const EXC_季節 As Integer = 50
    Public Const EXC_原価 As Integer = 51
    Public Const EXC_プレス As Integer = 52
    Public Const EXC_NB1 As Integer = 53
    Public Const EXC_NB2 As Integer = 54
    Public Const EXC_特売 As Integer = 55
    Public Const EXC_企画ｺｰﾄﾞ1 As Integer = 56
    Public Const EXC_企画ｺｰﾄﾞ2 As Integer = 57
    Public Const EXC_企画ｺｰﾄﾞ3 As Integer = 58
    Public Const EXC_企画ｺｰﾄﾞ4 As Integer = 59
    Public Const EXC_企画ｺｰﾄﾞ5 As Integer = 60
    Public Const EXC_企画ｺｰﾄﾞ6 As Integer = 61
    Public Const EXC_厨区分1 As Integer = 62
    Public Const EXC_厨区分2 As Integer = 63
    Public Const EXC_厨区分3 As Integer = 64
    Public Const EXC_品区分1 As Integer = 65
    Public Const EXC_品区分2 As Integer = 66
    Public Const EXC_更新日 As Integer = 67
    Public Const EXC_開始日 As Integer = 68
    Public Const EXC_終了日 As Integer = 69
    Public Const EXC_開店 As Integer = 70
    Public Const EXC_緊急連絡 As Integer = 71
    Public Const EXC_免税区分 As Integer = 72

    '設定日は画面項目 1（設定日の行）、店・分類は有効フラグの範囲外：どれも列には出さない
    Public Const C_設定日 As Integer = 1
    ''' <summary>
    ''' These evaluate to 109, 110, 111 and 112, all past the flag range. Used as an index into an
    ''' array whose upper bound is gintMax画面項目, any of them throws IndexOutOfRangeException.
    ''' </summary>
    Public Const C_店コード As Integer = gintMax画面項目 + 1
    Public Const C_大分類 As Integer = gintMax画面項目 + 2
    Public Const C_中分類 As Integer = gintMax画面項目 + 3
    Public Const C_小分類 As Integer = gintMax画面項目 + 4

    '消費税免税事業者（SNAME 999-319 の値）
    Public Const C_免税 As Integer = 1

    'ファンクションキーの色
    Public gcolB表示 As Color = Color.LightSkyBlue
    ''' <summary>
    ''' Only the ＣＳＶ pair differs from the rest: its gcolB colour is LightGreen, where the other
    ''' three gcolB colours are LightSkyBlue. Every gcolF colour is Black.
    ''' </summary>
    Public gcolF表示 As Color = Color.Black
    Public gcolB即印字 As Color = Color.LightSkyBlue
    Public gcolF即印字 As Color = Color.Black
    Public gcolBＰＤＦ As Color = Color.LightSkyBlue
    Public gcolFＰＤＦ As Color = Color.Black
    Public gcolBＣＳＶ As Color = Color.LightGreen
    Public gcolFＣＳＶ As Color = Color.Black
#End Region

#Region "構造体"
    '画面項目定義（SYOHN_Out.xml の 1 行）
    Public Structure udt項目Data
        ''' <summary>
        ''' This is a value type, so taking an element of gudt項目Data gives an independent copy. A
        ''' change sticks only when it is written back through the array index.
        ''' </summary>
        Dim mstrName As String
        Dim mintFlag As Integer
        Dim mintKey As Integer
        Dim mintPosX As Integer
        Dim mintPosY As Integer
        Dim mintIndex As Integer
        Dim mintTabStop As Integer
        Dim mintHome As Integer
        Dim mintOrder As Integer
        Dim mintNoteFlag As Integer
        Dim mstrNoteContents As String
        Dim mintToTxtFlag As Integer
        ''' <summary>
        ''' These are Long, like the lngFrom and lngTo bounds of udtPara基本, so an initial range can
        ''' hold values beyond the Integer maximum.
        ''' </summary>
        Dim mlngInitFrom As Long
        Dim mlngInitTo As Long
        Dim mintNnsMaxByte As Integer
        Dim mintCopyFlag As Integer
        Dim mstrMemo1 As String
        Dim mstrMemo2 As String
        Dim mintKoteiFlag As Integer
    End Structure

    'ラジオボタン定義
    Public Structure udtラジオボタン項目Data
        ''' <summary>
        ''' Holds up to four buttons per group, each as a flag, a sum name and a button name
        ''' numbered 1 to 4, plus the group box's location and size.
        ''' </summary>
        Dim mintFlag As Integer
        Dim mstrGbxNm As String
        Dim mintRbnFlag1 As Integer
        Dim mstrSumNm1 As String
        Dim mstrRbnNm1 As String
        Dim mintRbnFlag2 As Integer
        Dim mstrSumNm2 As String
        Dim mstrRbnNm2 As String
        Dim mintRbnFlag3 As Integer
        Dim mstrSumNm3 As String
        Dim mstrRbnNm3 As String
        Dim mintRbnFlag4 As Integer
        Dim mstrSumNm4 As String
        Dim mstrRbnNm4 As String
        Dim mintLocationX As Integer
        Dim mintLocationY As Integer
        Dim mintSizeWidth As Integer
        Dim mintSizeHeight As Integer
    End Structure

    '検索条件（From～To）
    Public Structure udtPara基本
        ''' <summary>
        ''' The From and To bounds are held as Long, the same type as the SYOHN column of gdtbEOSCD,
        ''' so 13-digit codes fit.
        ''' </summary>
        Dim blnWhereFlag As Boolean
        Dim lngFrom As Long
        Dim lngTo As Long
    End Structure
#End Region

#Region "グローバル変数"
    '共通クラス・接続
    Public gobjCommDB As New clsCommDB.mclsCommDB
    ''' <summary>
    ''' This is set once, when the module's fields are initialised, from whatever
    ''' gobjCommDB.mcnnMate holds at that moment. Assigning a new connection to mcnnMate later does
    ''' not change gcnnMate.
    ''' </summary>
    Public gcnnMate As Mono.Data.Sqlite.SqliteConnection = gobjCommDB.mcnnMate
    Public gblnDBOpen As Boolean
    Public gbln強制終了 As Boolean
    Public gstrAPL_PATH As String

    '共通設定（Xml初期設定の写し）
    Public gintIni会社 As Integer
    Public gintIni店舗 As Integer
    Public gstrIni名称 As String
    Public gintIni端末 As Integer
    Public gstrIni端末名称 As String
    Public glngIni担当者 As Long
    Public gintIni複数起動 As Integer
    Public gstrIniオラクル As String
    Public gstrIniCSV_READ_PATH As String
    Public gstrIniCSV_READ_PATHLast As String
    Public gintIniCSV_READ_Last As Integer
    Public gstrIniCSV_WRITE_PATH As String
    Public gstrIniCSV_WRITE_PATHLast As String
    Public gintIniCSV_WRITE_Last As Integer
    Public gstrIniEXCEL_PATH As String
    Public gstrIniPDF_PATH As String
    Public gstrIniLOG_PATH As String
    Public gstrIniLOG As String
    Public gintIni端末Level As Integer
    Public gintIni担当Level As Integer
    Public gintIniメンテMode As Integer
    Public gblnIni実行chk As Boolean
    Public gintIniSuperPassWord As Integer
    Public gintIniPrintNo As Integer
    Public gintIni検索 As Integer
    Public gintIni処理店舗 As Integer
    Public gstrIniプリンター As String
    Public gintIniTotalPage As Integer

    '起動日時（ＤＢ）
    Public gintSTART_Date As Integer
    Public gintSTART_Time As Integer

    '処理店舗・オプション
    Public gintTenpo As Integer
    Public gstrTenpoNm As String
    Public gintEOSCD As Integer
    Public gintTaxFree As Integer

    '画面定義・検索条件
    Public gbln有効() As Boolean
    ''' <summary>
    ''' VB bounds are inclusive, so (30) gives 31 elements, 0 to 30. gPara基本 below is sized the same
    ''' way, while the radio-button array gets three elements, 0 to 2.
    ''' </summary>
    Public gudt項目Data(30) As udt項目Data
    Public gudtラジオボタン項目Data(2) As udtラジオボタン項目Data
    Public gPara基本(30) As udtPara基本
    ''' <summary>
    ''' This is declared without a size, like gbln有効, so both are Nothing until an array is
    ''' assigned, and indexing either one earlier throws NullReferenceException.
    ''' </summary>
    Public gstr帳票ヘッダ項目Data() As String
    ''' <summary>
    ''' mFrmRptPrint puts this before the print mode in its window title.
    ''' </summary>
    Public gHeaderTitle As String

    '検索結果
    Public gDBTable As DataTable

    '名称テーブル
    Public gdtbTenpo As New DataTable
    ''' <summary>
    ''' Each table is created empty at module start, so it is never Nothing. The combo boxes show
    ''' its NM column and read CD by row position.
    ''' </summary>
    Public gdtbDbnri As New DataTable
    Public gdtbBunri As New DataTable
    Public gdtbBumon As New DataTable
    Public gdtbSiire As New DataTable
    Public gdtbMaker As New DataTable
    Public gdtbClass As New DataTable
    Public gdtbTanto As New DataTable
    Public gdtbRegmf As New DataTable
    Public gdtbSname As New DataTable
    ''' <summary>
    ''' FncEOSCD_Get calls Rows.Find on this table, which throws MissingPrimaryKeyException until
    ''' SubEOSCD_Table_Set has given it the TENPO and SYOHN key.
    ''' </summary>
    Public gdtbEOSCD As New DataTable

    'マスタクラス
    Public gobjTenpo As New cls共通処理.clsTenpo
    ''' <summary>
    ''' Every master object is built once at module start and shared through these public fields.
    ''' </summary>
    Public gobjDbnri As New cls共通処理.clsDbnri
    Public gobjBunri As New cls共通処理.clsBunri
    Public gobjBumon As New cls共通処理.clsBumon
    Public gobjSiire As New cls共通処理.clsSiire
    Public gobjMaker As New cls共通処理.clsMaker
    Public gobjClass As New cls共通処理.clsClass
    Public gobjSyohn As New cls共通処理.clsSyohn
    Public gobjTanto As New cls共通処理.clsTanto
    Public gobjRegmf As New cls共通処理.clsRegmf
    Public gobjKmf As New cls共通処理.clsKmf
    Public gobjSname As New cls共通処理.clsSname
    Public gobjSystm As New cls共通処理.clsSystm
    Public gobjEOSCD As New cls共通処理.clsEOSCD

    '画面
    Public gFrmMs_Get As New FrmMASTER_GET.FRM_MASGET
    ''' <summary>
    ''' These forms are likewise built once and reused. gcntFP has no New, so it stays Nothing until
    ''' it is assigned.
    ''' </summary>
    Public gFrmモニター明細 As New cls共通処理.Frmモニター明細
    Public gobjPassWord As New cls共通処理.FrmPassWord
    Public gcntFP As cntFkeyPanel86.cntFkeyPanel86

    '印刷区分（1:表示 2:即印字 3:ＰＤＦ）
    Public gintPrintType As Integer
#End Region

    ''' <summary>
    ''' 店舗・商品のＥＯＳコードを gdtbEOSCD から返す（無い場合は 0）
    ''' </summary>
    Public Function FncEOSCD_Get(ByVal intTenpo As Integer, ByVal lngCD As Long) As Long
        ' The key array must list the store first and the code second, matching the order of the
        ' TENPO and SYOHN primary key. For example, store 1 with code 4901234567890 finds the row
        ' that was added for that pair.
        Dim drw As DataRow = gdtbEOSCD.Rows.Find(New Object() {intTenpo, lngCD})

        ' A missing row gives 0, the same value as a stored EOSCD of 0, so a caller cannot tell a
        ' missing row from a zero code.
        If drw Is Nothing Then Return 0
        ' CLng throws on DBNull. Rows added by SubEOSCD_Table_Get always set EOSCD, and the
        ' column's default is 0.
        Return CLng(drw("EOSCD"))
    End Function

End Module
