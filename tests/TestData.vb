Imports System.Xml

''' <summary>
''' テスト用の共通設定とデータベース（デモと同じスクリプトから作り、商品をテストの行に入れ替える）
''' </summary>
Public Module TestData
    ''' <summary>
    ''' The INI, CSV and database paths are all resolved under the test binaries' directory.
    ''' </summary>
    Public ReadOnly Dir As String = AppDomain.CurrentDomain.BaseDirectory

    'テストの商品：店舗, コード, 品名, 規格, 部門, メーカー, クラス, 設定日, 棚番, 定価, 原価, 削除日
    Public ReadOnly Products As String() = {
        "1, 4901, 'りんごジュース', '1L', 1, 1001, 1, 20200101, 100, 198, 120, 0",
        "1, 4902, 'りんご酢', '500ml', 2, 1002, 2, 20210601, 200, 398, 250, 0",
        "1, 4903, '青りんご飴', '10個', 3, 1003, 3, 20230301, 300, 158, 80, 0",
        "1, 4904, 'みかん', '1kg', 1, 1002, 3, 20240101, 400, 498, 300, 0",
        "2, 4905, 'りんご', '1個', 1, 1001, 1, 20200101, 100, 98, 50, 0",
        "1, 4906, 'りんご削除品', '1個', 1, 1001, 1, 20200101, 100, 98, 50, 20240101"}

    ''' <summary>
    ''' 共通設定を書き、ＤＢを作り直してテストの商品を入れ、前のテストのグローバルを戻す。
    ''' options は SNAME 999 の (sub, value)、extra はそのあと流す文。
    ''' </summary>
    Public Sub Prepare(Optional ByVal int処理店舗 As Integer = 1, Optional ByVal int店舗 As Integer = 99999,
                       Optional ByVal options As Integer(,) = Nothing, Optional ByVal extra As String() = Nothing)
        Dim xml As New XmlDocument
        xml.Load(Path.Combine(Dir, "INI", "CommDB.xml"))
        ' Only these three nodes are rewritten before the file is saved over itself. Every other
        ' node is kept as found, including a node a test removed and has not yet restored.
        xml.SelectSingleNode("/CommDB/Xml処理店舗").InnerText = int処理店舗.ToString
        xml.SelectSingleNode("/CommDB/Xml店舗").InnerText = int店舗.ToString
        xml.SelectSingleNode("/CommDB/XmlCSV_WRITE_Last").InnerText = "0"
        xml.Save(Path.Combine(Dir, "INI", "CommDB.xml"))

        ' The previous global connection is closed first so the database file is not in use when
        ' it is deleted.
        If gobjCommDB IsNot Nothing Then gobjCommDB.mcnnMate.Close()
        File.Delete(Path.Combine(Dir, "SYOHN.db"))
        Dim db = OpenDb()
        ' The demo rows in SYOHN and EOSCD are removed so that only the test products and any
        ' extra rows exist.
        Dim sqls As New List(Of String) From {"DELETE FROM SYOHN", "DELETE FROM EOSCD"}
        For Each p In Products
            sqls.Add("INSERT INTO SYOHN (KAISYA, TENPO, CD, NM, KIKAKU, BUMON, MAKER, CLASS, SETDATE, TANABAN, TEIKA, GENKA, DELDATE) VALUES (1, " & p & ")")
        Next
        If options IsNot Nothing Then
            ' options is an n×2 array: column 0 is SUB and column 1 is VALUE1. For example, {{73,
            ' 1}} becomes UPDATE SNAME SET VALUE1 = 1 … AND SUB = 73.
            For i = 0 To options.GetUpperBound(0)
                sqls.Add("UPDATE SNAME SET VALUE1 = " & options(i, 1) & " WHERE KAISYA = 1 AND MAIN = 999 AND SUB = " & options(i, 0))
            Next
        End If
        ' extra runs after the option updates, so it can change rows those updates touched.
        If extra IsNot Nothing Then sqls.AddRange(extra)
        ' Any failing statement throws out of Prepare and fails the test before the form starts.
        Exec(db, sqls.ToArray)
        db.mcnnMate.Close()

        '前のテストが残したグローバル
        gobjCommDB = New clsCommDB.mclsCommDB
        ' gcnnMate is pointed at the new global's connection so both globals refer to one object.
        gcnnMate = gobjCommDB.mcnnMate
        For Each tbl In {gdtbTenpo, gdtbDbnri, gdtbBunri, gdtbBumon, gdtbSiire, gdtbMaker, gdtbClass, gdtbTanto, gdtbRegmf, gdtbSname, gdtbEOSCD}
            ' The cached global tables are cleared so lookups reload from the rebuilt database.
            tbl.Reset()
        Next
    End Sub

    ''' <summary>共通設定どおりにＤＢを開いた共通クラス（無ければスクリプトから作る）</summary>
    Public Function OpenDb() As clsCommDB.mclsCommDB
        Dim db As New clsCommDB.mclsCommDB With {.mstrPATH = Dir.TrimEnd("/"c)}
        ' A failed start or open fails the test here instead of surfacing later as a null
        ' connection.
        Assert.True(db.pfc共通開始(Nothing))
        Assert.True(db.pfcDBOpen())
        Return db
    End Function

    Public Sub Exec(ByVal db As clsCommDB.mclsCommDB, ByVal ParamArray sqls As String())
        For Each strSql In sqls
            ' Each statement runs on its own command, in array order and outside any transaction,
            ' so earlier statements stay applied if a later one throws.
            Using cmd = db.mcnnMate.CreateCommand()
                cmd.CommandText = strSql
                cmd.ExecuteNonQuery()
            End Using
        Next
    End Sub

    ''' <summary>標準で起動した画面（Load と Shown を済ませたもの）</summary>
    Public Function StartForm() As mFrmSYOHN_Out
        Dim frm As New mFrmSYOHN_Out
        Show(frm)
        Return frm
    End Function

    ''' <summary>画面を出し、Shown（最初の検索）が済むまで待つ</summary>
    Public Sub Show(ByVal frm As Form)
        Dim blnShown As Boolean = False
        AddHandler frm.Shown, Sub() blnShown = True
        frm.Show()
        Dim sw = Diagnostics.Stopwatch.StartNew()
        ' The loop waits at most 20 seconds and does not fail on timeout. The final pump lets work
        ' queued after Shown finish.
        Do Until blnShown OrElse sw.ElapsedMilliseconds > 20000
            Ui.Pump(50)
        Loop
        Ui.Pump()
    End Sub

    ''' <summary>一覧のコード列</summary>
    Public Function GridCodes(ByVal frm As Form) As String
        Dim dgv = Ui.Ctl(Of DataGridView)(frm, "dgvBody")
        If Not dgv.Visible Then Return ""
        ' The codes are sorted as text so the assertions do not depend on the grid's row order.
        Return String.Join(",", dgv.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells("CD").Value)).OrderBy(Function(s) s))
    End Function

    ''' <summary>条件の箱に値を入れる</summary>
    Public Sub SetText(ByVal frm As Form, ByVal name As String, ByVal text As String)
        Ui.Ctl(Of TextBox)(frm, name).Text = text
    End Sub

    Public Function FkeyEnabled(ByVal frm As Form, ByVal key As Integer) As Boolean
        Return Ui.Ctl(Of cntFkeyPanel86.cntFkeyPanel86)(frm, "CntFP").mcntFPintF_FUNC(key)
    End Function
End Module
