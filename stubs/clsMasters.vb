' Stand-in for the master classes of cls共通処理, a company library that no package registry
' serves: the objects behind gobjTenpo, gobjDbnri, gobjBunri, gobjBumon, gobjSiire, gobjMaker,
' gobjClass, gobjSyohn, gobjTanto, gobjRegmf, gobjKmf, gobjSname, gobjSystm and gobjEOSCD.
' Written from their callers in src/ (listed in the README, "Layout"). Everything they share
' is in clsMasterBase; each master only names its table and adds its own lookup.
' The tables are those of stubs/schema.sql; every value goes into the SQL as a parameter.

Imports Mono.Data.Sqlite

Namespace cls共通処理

    ''' <summary>
    ''' 商品の検索キーと名称（fnc商品_get）
    ''' </summary>
    Public Structure udtSYOHN
        Public mintKAISYA As Integer
        Public mintTENPO As Integer
        Public mlngCD As Long
        Public mstrNM As String
    End Structure

    ''' <summary>
    ''' 顧客の検索キーと名称（fnc顧客_get）
    ''' </summary>
    Public Structure udtKMF
        Public mintKAISYA As Integer
        Public mlngCCD As Long
        Public mstrNM As String
    End Structure

    ''' <summary>
    ''' その他名称の検索キーと名称・値（fncその他名_get）
    ''' </summary>
    Public Structure udtSNAME
        Public mintKAISYA As Integer
        Public mintMAIN As Integer
        Public mlngSUB As Long
        Public mstrNM As String
        Public mdecVALUE1 As Decimal
    End Structure

    ''' <summary>
    ''' マスタクラス共通部
    ''' </summary>
    Public MustInherit Class clsMasterBase

        Public mcnnMate As SqliteConnection
        ''' <summary>ログ出力に使う（ログ先は呼出し元が設定する）</summary>
        Public mobjcommDB As clsCommDB.mclsCommDB
        Public mintKAISYA As Integer
        ''' <summary>fncSQL_DataTable_EXEC の結果</summary>
        Public mDBTable As DataTable

        ' fncSQL_DataTable_Index_Get が読む表・列・並び順（表が無ければ Nothing）
        Private ReadOnly mstrTABLE As String
        Private ReadOnly mstrINDEX_COL As String
        Private ReadOnly mstrINDEX_ORDER As String

        Protected Sub New(ByVal strTABLE As String, ByVal strINDEX_COL As String, ByVal strINDEX_ORDER As String)
            mobjcommDB = New clsCommDB.mclsCommDB
            mcnnMate = mobjcommDB.mcnnMate
            mstrTABLE = strTABLE
            mstrINDEX_COL = strINDEX_COL
            mstrINDEX_ORDER = strINDEX_ORDER
        End Sub

        ''' <summary>
        ''' 会社 mintKAISYA のマスタを呼出し元の表 dtb に読み込む（dtb に列が無ければ結果の列を作る）。
        ''' </summary>
        Public Function fncSQL_DataTable_Index_Get(ByVal dtb As DataTable) As Boolean

            If mstrTABLE Is Nothing Then Return False

            Return fncSQL_Fill(dtb,
                               "SELECT " & mstrINDEX_COL & " FROM " & mstrTABLE &
                               " WHERE KAISYA = @KAISYA ORDER BY " & mstrINDEX_ORDER,
                               "@KAISYA", mintKAISYA)

        End Function

        ''' <summary>
        ''' プログラムの SQL（Oracle）を実行して mDBTable に読み込む。
        ''' </summary>
        Public Function fncSQL_DataTable_EXEC(ByVal strSQL As String) As Boolean

            mDBTable = New DataTable
            Return fncSQL_Fill(mDBTable, clsCommDB.mclsCommDB.fncSQL_ToSqlite(strSQL))

        End Function

        ''' <summary>
        ''' 一つの文を実行して dtb に行を追加する。失敗はログに書いて False。
        ''' </summary>
        Protected Function fncSQL_Fill(ByVal dtb As DataTable, ByVal strSQL As String, ByVal ParamArray objParam() As Object) As Boolean

            Try
                clsCommDB.mclsCommDB.psbSQL_Fill(mcnnMate, strSQL, dtb, objParam)
                Return True
            Catch ex As Exception
                mobjcommDB.psbログ出力(Me.GetType.Name & ",SQLエラー," & ex.Message & "," & strSQL)
                Return False
            End Try

        End Function

        ''' <summary>
        ''' 検索の１行目。無ければ（失敗も）Nothing。
        ''' </summary>
        Protected Function fncSQL_Row(ByVal strSQL As String, ByVal ParamArray objParam() As Object) As DataRow

            Dim dtb As New DataTable
            If fncSQL_Fill(dtb, strSQL, objParam) AndAlso dtb.Rows.Count > 0 Then Return dtb.Rows(0)
            Return Nothing

        End Function

    End Class

    ''' <summary>店舗マスタ</summary>
    Public Class clsTenpo
        Inherits clsMasterBase
        Public Sub New()
            MyBase.New("TENPO", "CD, NM", "CD")
        End Sub
    End Class

    ''' <summary>大分類マスタ</summary>
    Public Class clsDbnri
        Inherits clsMasterBase
        Public Sub New()
            MyBase.New("DBNRI", "CD, NM", "CD")
        End Sub
    End Class

    ''' <summary>分類マスタ</summary>
    Public Class clsBunri
        Inherits clsMasterBase
        Public Sub New()
            MyBase.New("BUNRI", "CD, NM", "CD")
        End Sub
    End Class

    ''' <summary>部門マスタ</summary>
    Public Class clsBumon
        Inherits clsMasterBase
        Public Sub New()
            MyBase.New("BUMON", "CD, NM", "CD")
        End Sub
    End Class

    ''' <summary>仕入先マスタ</summary>
    Public Class clsSiire
        Inherits clsMasterBase
        Public Sub New()
            MyBase.New("SIIRE", "CD, NM", "CD")
        End Sub
    End Class

    ''' <summary>メーカーマスタ</summary>
    Public Class clsMaker
        Inherits clsMasterBase
        Public Sub New()
            MyBase.New("MAKER", "CD, NM", "CD")
        End Sub
    End Class

    ''' <summary>クラスマスタ</summary>
    Public Class clsClass
        Inherits clsMasterBase
        Public Sub New()
            MyBase.New("CLASS", "CD, NM", "CD")
        End Sub
    End Class

    ''' <summary>担当者マスタ</summary>
    Public Class clsTanto
        Inherits clsMasterBase
        Public Sub New()
            MyBase.New("TANTO", "CD, NM", "CD")
        End Sub
    End Class

    ''' <summary>ＰＯＳ登録マスタ（店舗ごと）</summary>
    Public Class clsRegmf
        Inherits clsMasterBase
        Public Sub New()
            MyBase.New("REGMF", "TENPO, CD, NM", "TENPO, CD")
        End Sub
    End Class

    ''' <summary>その他名称マスタ</summary>
    Public Class clsSname
        Inherits clsMasterBase

        Public mudtSNAME(0) As udtSNAME

        Public Sub New()
            MyBase.New("SNAME", "MAIN, SUB, NM", "MAIN, SUB")
        End Sub

        ''' <summary>
        ''' mudtSNAME(0) の会社・MAIN・SUB で名称と VALUE1 を取得する。無ければ False。
        ''' </summary>
        Public Function fncその他名_get() As Boolean

            Dim dtr As DataRow = fncSQL_Row("SELECT NM, VALUE1 FROM SNAME WHERE KAISYA = @KAISYA AND MAIN = @MAIN AND SUB = @SUB",
                                            "@KAISYA", mudtSNAME(0).mintKAISYA,
                                            "@MAIN", mudtSNAME(0).mintMAIN,
                                            "@SUB", mudtSNAME(0).mlngSUB)
            If dtr Is Nothing Then
                mudtSNAME(0).mstrNM = ""
                mudtSNAME(0).mdecVALUE1 = 0
                Return False
            End If

            mudtSNAME(0).mstrNM = dtr("NM").ToString
            mudtSNAME(0).mdecVALUE1 = If(IsDBNull(dtr("VALUE1")), 0D, Convert.ToDecimal(dtr("VALUE1")))
            Return True

        End Function
    End Class

    ''' <summary>システム（表は読まない。接続とログ先だけを受け取る）</summary>
    Public Class clsSystm
        Inherits clsMasterBase
        Public Sub New()
            MyBase.New(Nothing, Nothing, Nothing)
        End Sub
    End Class

    ''' <summary>ＥＯＳコードマスタ（店舗・仕入先・JAN ごと）</summary>
    Public Class clsEOSCD
        Inherits clsMasterBase
        Public Sub New()
            MyBase.New("EOSCD", "TENPO, JAN, SIIRE, EOSCD", "TENPO, JAN, SIIRE")
        End Sub
    End Class

    ''' <summary>商品マスタ（店舗ごと）</summary>
    Public Class clsSyohn
        Inherits clsMasterBase

        ''' <summary>0 以外なら商品は店舗を問わない（名称は店舗番号の小さい行から）</summary>
        Public mintSyohnTenpoLock As Integer
        Public mudtSYOHN(0) As udtSYOHN

        Public Sub New()
            MyBase.New("SYOHN", "TENPO, CD, NM", "TENPO, CD")
        End Sub

        ''' <summary>
        ''' mudtSYOHN(0) の会社・店舗・コードで商品名を取得する（削除済みは無いものとする）。無ければ False。
        ''' </summary>
        Public Function fnc商品_get() As Boolean

            Dim dtr As DataRow = fncSQL_Row("SELECT NM FROM SYOHN" &
                                            " WHERE KAISYA = @KAISYA AND CD = @CD AND DELDATE = 0" &
                                            "   AND (@LOCK <> 0 OR TENPO = @TENPO)" &
                                            " ORDER BY TENPO LIMIT 1",
                                            "@KAISYA", mudtSYOHN(0).mintKAISYA,
                                            "@CD", mudtSYOHN(0).mlngCD,
                                            "@LOCK", mintSyohnTenpoLock,
                                            "@TENPO", mudtSYOHN(0).mintTENPO)
            If dtr Is Nothing Then
                mudtSYOHN(0).mstrNM = ""
                Return False
            End If

            mudtSYOHN(0).mstrNM = dtr("NM").ToString
            Return True

        End Function
    End Class

    ''' <summary>顧客マスタ</summary>
    Public Class clsKmf
        Inherits clsMasterBase

        Public mudtKMF(0) As udtKMF

        Public Sub New()
            MyBase.New("KMF", "CCD, NM", "CCD")
        End Sub

        ''' <summary>
        ''' mudtKMF(0) の会社・顧客コードで名称を取得する。無ければ False。
        ''' </summary>
        Public Function fnc顧客_get() As Boolean

            Dim dtr As DataRow = fncSQL_Row("SELECT NM FROM KMF WHERE KAISYA = @KAISYA AND CCD = @CCD",
                                            "@KAISYA", mudtKMF(0).mintKAISYA,
                                            "@CCD", mudtKMF(0).mlngCCD)
            If dtr Is Nothing Then
                mudtKMF(0).mstrNM = ""
                Return False
            End If

            mudtKMF(0).mstrNM = dtr("NM").ToString
            Return True

        End Function
    End Class

End Namespace
