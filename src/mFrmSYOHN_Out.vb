Option Strict Off '厳密な型チェックを行う(On)、行わない(Off)
Option Explicit On '変数はかならず宣言する(On)、しない(Off

Imports System.Data.OracleClient
Imports System.Text

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class mFrmSYOHN_Out
    Inherits System.Windows.Forms.Form

    '検索マスター選択後の処理用
    Public mblnIn有効() As Boolean

    '検索マスター選択後の処理用
    Public mintInMode As Integer
    '呼び出し元コード
    Public mintInKaisya As Integer
    ''' <summary>
    ''' Set by the calling screen and read as input for the search master.
    ''' </summary>
    Public mintInMaster As Integer
    Public mintInTenpo As Integer
    '商品マスター検索画面の起動フラグ
    Public mintSyohnTenpoLock As Integer

    ''' <summary>
    ''' Results handed back after a master search: the chosen code, its name and a flag.
    ''' </summary>
    Public mlngOutCD As Long
    Public mstrOutNM As String
    Public mblnOutFlag As Boolean

    '== 2011/09/02 == V2.0.3 ===S
    ''' <summary>
    ''' Path of the screen-definition XML file that mXml画面定義 is loaded from or saved to.
    ''' </summary>
    Private mstrXml画面定義_File As String
    '== 2011/09/02 == V2.0.3 ===E

#Region "変数宣言"


#Region "Local(Private) Const Variables"

    '-- Fキー制御

    ''' <summary>
    ''' Set when an input check fails, so a later step can tell it should not go on.
    ''' </summary>
    Private mblnChk_Cancel As Boolean                           'チェックでError

    Private mblnERR_On As Boolean

    Private mblnFButton_On As Boolean

    '-- Private const val
    '-- function fix
    Private Const F終了 As Integer = 1
    Private Const F中止 As Integer = 3
    Private Const F印刷 As Integer = 5
    Private Const F即印刷 As Integer = 6
    Private Const FＰＤＦ As Integer = 7
    Private Const FＣＳＶ As Integer = 8
    Private Const F検索 As Integer = 11
    Private Const F選択 As Integer = 12
    Private Const F担当 As Integer = 13
    Private Const F設定 As Integer = 17

#End Region

#Region "変数宣言(SQL)"
    '** SQL文用変数 **
    Private mstrSQL As String
    ''' <summary>
    ''' The statement is built in parts: the select body, the WHERE clause and the ORDER BY clause,
    ''' each kept separately.
    ''' </summary>
    Private mstrSQL_Main As String
    Private mstrSQL_Where As String
    Private mstrSQL_Order As String
    Private mstrCd As String
    Private mstrNm As String

    ' ** レコード行カウンタ **

    Private mTxtBox As WelvolorTextBox.WelvolorTextBox

    '商品マスターの中止判定用
    Private mintSearchMode As Integer
    Private mstrSearch1 As String
    Private mstrSearch2 As String

    Private mblnDataGridSet As Boolean

#End Region

#Region "変数宣言(GRID)"
    '-カラム順宣言-
    Private Const C_タイトル As Integer = 0
    ''' <summary>
    ''' Column order. Row 0 of the grid (C_タイトル) is the title, and conditions 1 to 30 follow in this
    ''' order. The same numbers appear as prefixes in the control names.
    ''' </summary>
    Private Const C_日付 As Integer = 1
    Private Const C_時間 As Integer = 2
    Private Const C_店舗 As Integer = 3
    Private Const C_大分類 As Integer = 4
    Private Const C_分類 As Integer = 5
    Private Const C_部門 As Integer = 6
    Private Const C_仕入 As Integer = 7
    Private Const C_メーカー As Integer = 8
    Private Const C_クラス As Integer = 9
    Private Const C_商品 As Integer = 10
    Private Const C_担当 As Integer = 11
    Private Const C_顧客 As Integer = 12
    Private Const C_客層 As Integer = 13
    Private Const C_酒級 As Integer = 14
    Private Const C_レジ番号 As Integer = 15
    Private Const C_棚番号 As Integer = 16
    Private Const C_端末番号 As Integer = 17
    Private Const C_区分 As Integer = 18
    Private Const C_振替区分 As Integer = 19
    Private Const C_伝票番号 As Integer = 20
    Private Const C_特売 As Integer = 21
    Private Const C_委託 As Integer = 22
    Private Const C_移動先店舗 As Integer = 23
    Private Const C_年月 As Integer = 24
    Private Const C_伝票日付 As Integer = 25
    Private Const C_入荷日付 As Integer = 26
    Private Const C_発注日付 As Integer = 27
    Private Const C_ダミー1 As Integer = 28
    Private Const C_ダミー2 As Integer = 29
    Private Const C_ダミー3 As Integer = 30


    'ラジオボタン定数
    Public Const C_ラジオボタン1 As Integer = 1
    Public Const C_ラジオボタン2 As Integer = 2

    '処理区分 定数
    Private Const C_基本 As Integer = 0
    ''' <summary>
    ''' Processing type: 0 is the basic mode and 1 is the バラ mode.
    ''' </summary>
    Private Const C_バラ As Integer = 1

    Private Const C_売上_T As Integer = 34
    Private Const C_移動_T As Integer = 38
    Private Const C_発注_T As Integer = 33
    Private Const C_棚卸_T As Integer = 39

    '検索条件 処理区分
    Private Const C_有効 As Integer = 1
    ''' <summary>
    ''' Condition state for a row: 1 is valid and 0 is invalid.
    ''' </summary>
    Private Const C_無効 As Integer = 0
    Private intTag As Integer

    'グリッドコントロールの表示位置調整用
    Private intSaveClassLeft As Integer
    Private intSaveClassSize As Integer

    Private intSaveMakerLeft As Integer
    Private intSaveMakerSize As Integer

    Private intSaveSiireLeft As Integer
    Private intSaveSiireSize As Integer

    Private intSaveBunriLeft As Integer
    Private intSaveBunriSize As Integer

    Private intSaveDbnriLeft As Integer
    Private intSaveDbnriSize As Integer

    Private intSaveTenpoLeft As Integer
    Private intSaveTenpoSize As Integer

    'ラベルコントロールの表示位置調整用
    Private Const C_Left_FrTx = 121     'コントロール前の罫線左座標
    ''' <summary>
    ''' Horizontal positions of the From half of a condition row. The text box runs from 121 to 223
    ''' (102 pixels), its combo or name part starts 21 pixels later at 244, and the name label has
    ''' 182 pixels (244 to 426) before "から".
    ''' </summary>
    Private Const C_Left_FrCm = 223     'コントロール左座標
    Private Const C_Left_FrNm = 244     'コントロール名左座標
    Private Const C_Left_Kara = 426     'コントロール出力項目(から)左座標
    ''' <summary>
    ''' The To half repeats the From layout, shifted right by 327 at the text box (121 to 448) and
    ''' by 326 at the combo and name (223 to 549, 244 to 570). The 21-pixel gap between combo and
    ''' name is the same on both sides.
    ''' </summary>
    Private Const C_Left_ToTx = 448     'コントロール前の罫線左座標(から)
    Private Const C_Left_ToCm = 549     'コントロール左座標(から)
    Private Const C_Left_ToNm = 570     'コントロール名左座標(から)
    ''' <summary>
    ''' Vertical offset of the Note label within a row.
    ''' </summary>
    Private Const C_Top_Note = 22       'コントロール(特売チェック)位置

    ''' <summary>
    ''' Top and bottom Y of the shown condition rows, from which the header height is set.
    ''' </summary>
    Dim intStartLine As Integer
    Dim intEndLine As Integer

    Private intSaveBumonLeft As Integer
    Private intSaveBumonSize As Integer

#End Region

#End Region

End Class
