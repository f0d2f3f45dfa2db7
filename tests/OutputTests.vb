Imports System.Text

''' <summary>F8 ＣＳＶ、F5 表示、F6 即印字、F7 ＰＤＦ</summary>
Public Class OutputTests
    ''' <summary>
    ''' The CSV is decoded as Shift_JIS so that its Japanese title and headings compare equal to the
    ''' literals below. Reading it in another encoding would garble them.
    ''' </summary>
    Private Shared ReadOnly Shift_JIS As Encoding = Encoding.GetEncoding("Shift_JIS")

    ''' <summary>検索して F8 で書いた CSV を読み、見出しが一覧の列と、行が一覧の行と一致することを確かめ、CSV の行を返す</summary>
    Private Shared Function CheckCsv(ByVal options As Integer(,), ByVal firstHeadings As String(), Optional ByVal extra As String() = Nothing) As String()
        ' This is set only at the very end of the lambda, after every assertion has passed, and is
        ' handed back once Ui.Run returns.
        Dim result As String() = Nothing
        Ui.Run(Sub()
                   Prepare(options:=options, extra:=extra)
                   Dim strFile = Path.Combine(Dir, "CSV", "out.csv")
                   ' Removes a file left by an earlier run, so the lines read below can only come
                   ' from this F8.
                   File.Delete(strFile)
                   ' SaveFileName is where F8's CSV is expected to land. The cancel test below
                   ' builds its watcher without it and gets the cancel message instead.
                   Using w As New DialogWatcher With {.SaveFileName = strFile}
                       Dim frm = StartForm()
                       Ui.PressKey(frm, 8)
                       Dim lines = File.ReadAllLines(strFile, Shift_JIS)
                       Assert.Equal("商品マスター(SYOHN)", lines(0))
                       Dim dgv = Ui.Ctl(Of DataGridView)(frm, "dgvBody")
                       ' Columns are taken in DisplayIndex order, the order on screen, because the
                       ' headings are expected in that order rather than in collection order.
                       Dim cols = dgv.Columns.Cast(Of DataGridViewColumn).OrderBy(Function(c) c.DisplayIndex).ToList
                       ' TrimEnd drops trailing commas before splitting, so a line ending in a
                       ' comma gives no empty last heading. Each heading is also trimmed of
                       ' spaces.
                       Dim heads = lines(1).TrimEnd(","c).Split(","c).Select(Function(s) s.Trim).ToList
                       ' Only the caller's leading headings are named here; the full list is
                       ' matched against the grid on the next line.
                       Assert.Equal(firstHeadings, heads.Take(firstHeadings.Length))
                       Assert.Equal(cols.Select(Function(c) c.HeaderText), heads)
                       Assert.Equal(dgv.Rows.Count + 2, lines.Length)
                       For i = 0 To dgv.Rows.Count - 1
                           Dim fields = lines(i + 2).TrimEnd(","c).Split(","c)
                           Assert.Equal(cols.Count, fields.Length)
                           ' Only these columns are compared. FindIndex gives -1 for a column the
                           ' grid lacks, and that column is skipped.
                           For Each name In {"CD", "EOSCD", "NM", "KIKAKU", "BUMON", "GENKA"}
                               Dim col = cols.FindIndex(Function(c) c.Name = name)
                               ' The field must equal the cell's value as Convert.ToString renders
                               ' it, not the grid's formatted display.
                               If col >= 0 Then Assert.Equal(Convert.ToString(dgv.Rows(i).Cells(name).Value), fields(col))
                           Next
                       Next
                       Assert.Equal("ＣＳＶ書出し終了しました。", Ui.Ctl(Of cntFkeyPanel86.cntFkeyPanel86)(frm, "CntFP").mcntFPstrMsg)
                       frm.Close()
                       result = lines
                   End Using
               End Sub)
        Return result
    End Function

    <Fact>
    Public Sub F8_writes_the_listed_rows_under_their_headings()
        ' Nothing as options runs the default search.
        CheckCsv(Nothing, {"コード", "併売コード", "商品名"})
    End Sub

    <Fact>
    Public Sub F8_in_EOS_code_mode_writes_the_EOS_code_after_the_sub_code()
        '店舗 1・仕入先 0 の 4902 にだけＥＯＳコードがある
        Dim lines = CheckCsv({{73, 1}}, {"コード", "併売コード", "EOSCD", "商品名"}, {"INSERT INTO EOSCD VALUES (1, 1, 0, 4902, 777)"})
        ' Field index 2 is the EOS code, the column after コード and 併売コード. 4902 gets 777 from the
        ' inserted row, while 4901, which has no row, gets "0". Single also demands exactly one
        ' line per code.
        Assert.Equal("777", lines.Single(Function(l) l.StartsWith("4902,")).Split(","c)(2))
        Assert.Equal("0", lines.Single(Function(l) l.StartsWith("4901,")).Split(","c)(2))
    End Sub

    <Fact>
    Public Sub Cancelled_save_dialogs_write_nothing()
        Ui.Run(Sub()
                   Prepare()
                   Directory.CreateDirectory(Path.Combine(Dir, "CSV"))
                   Directory.CreateDirectory(Path.Combine(Dir, "PDF"))
                   ' The files in both output folders are counted before and after, so any file
                   ' written by a cancelled dialog shows up at the final check.
                   Dim before = Directory.GetFiles(Path.Combine(Dir, "CSV")).Length + Directory.GetFiles(Path.Combine(Dir, "PDF")).Length
                   Using w As New DialogWatcher
                       ' This returns True only for the print form, which it closes at once, and
                       ' leaves every other form alone.
                       w.OnForm = Function(f As Form)
                                      If f.Name <> "mFrmRptPrint" Then Return False
                                      f.Close()
                                      Return True
                                  End Function
                       Dim frm = StartForm()
                       Ui.PressKey(frm, 8)
                       ' Exactly one message has been seen so far: F8's cancel notice, trailing
                       ' space included.
                       Assert.Equal({"ＣＳＶ書込み　キャンセル　されました。 "}, w.Messages)
                       Ui.PressKey(frm, 7)
                       '印刷画面を開けば、ファイル名が空なのでＰＤＦの失敗を告げる
                       Assert.Equal({"ＣＳＶ書込み　キャンセル　されました。 "}, w.Messages)
                       ' A cancelled F7 adds no message and never opens the print form.
                       Assert.DoesNotContain("mFrmRptPrint", w.Seen)
                       Assert.Equal(before, Directory.GetFiles(Path.Combine(Dir, "CSV")).Length + Directory.GetFiles(Path.Combine(Dir, "PDF")).Length)
                       frm.Close()
                   End Using
               End Sub)
    End Sub

    <Fact>
    Public Sub F5_shows_the_list_page_by_page()
        Ui.Run(Sub()
                   ' The seed data plus 60 added products gives the 65 rows asserted below.
                   Prepare(extra:={AddProducts(60)})
                   Dim pages As List(Of String)() = Nothing
                   Using w As New DialogWatcher
                       w.OnForm = Function(f As Form)
                                      If f.Name <> "mFrmRptPrint" Then Return False
                                      ' The text items of each page are copied before the form is
                                      ' closed.
                                      Dim doc = Ui.Ctl(Of ActiveReports.Controls.ReportViewer)(f, "arvMain").Document
                                      pages = doc.Pages.Select(Function(p) p.Items.OfType(Of ActiveReports.PageText).Select(Function(t) t.Text).ToList).ToArray
                                      f.Close()
                                      Return True
                                  End Function
                       Dim frm = StartForm()
                       Ui.PressKey(frm, 5)
                       frm.Close()
                   End Using
                   '65 行は 2 頁：見出し・タイトル・店舗名は各頁に、商品は 1 回ずつ
                   Assert.Equal(2, pages.Length)
                   For Each p In pages
                       Assert.Contains("商品マスタ一覧表", p)
                       Assert.Contains("商品名", p)
                   Next
                   ' A seeded product is expected on the first page.
                   Assert.Contains("りんご酢", pages(0))
                   Dim codes = gDBTable.Rows.Cast(Of DataRow).Select(Function(r) r("CD").ToString).ToList
                   Assert.Equal(65, codes.Count)
                   ' The page texts that equal a listed code, once sorted, must equal the sorted
                   ' codes. A code printed twice, or left out, fails the check.
                   Assert.Equal(codes.OrderBy(Function(c) c), pages.SelectMany(Function(p) p).Where(Function(s) codes.Contains(s)).OrderBy(Function(c) c))
               End Sub)
    End Sub

    <Fact>
    Public Sub F6_prints_to_the_printer_and_F7_writes_a_PDF_of_the_same_pages()
        Ui.Run(Sub()
                   Prepare(extra:={AddProducts(60)})
                   Dim strPdf = Path.Combine(Dir, "PDF", "list.pdf")
                   File.Delete(strPdf)
                   ' The printer folder is removed with its contents, so the page count below
                   ' counts only this run's output.
                   Dim strPrinter = ActiveReports.ReportDocument.PrinterFolder("PRINTER1")
                   If Directory.Exists(strPrinter) Then Directory.Delete(strPrinter, True)
                   Using w As New DialogWatcher With {.SaveFileName = strPdf}
                       Dim frm = StartForm()
                       Ui.PressKey(frm, 6)
                       Ui.PressKey(frm, 7)
                       frm.Close()
                   End Using
                   ' Two printed pages, the same count F5 shows for 65 rows.
                   Assert.Equal(2, Directory.GetFiles(strPrinter, "page_*.png").Length)
                   Dim pdf = File.ReadAllText(strPdf, Encoding.ASCII)
                   Assert.StartsWith("%PDF", pdf)
                   ' [^s] keeps "/Type /Pages" from matching, so only page objects are counted.
                   Assert.Equal(2, Text.RegularExpressions.Regex.Matches(pdf, "/Type\s*/Page[^s]").Count)
               End Sub)
    End Sub

    ''' <summary>店舗 1 に商品を足す文（コード 5001～）</summary>
    Private Shared Function AddProducts(ByVal intCount As Integer) As String
        ' The recursive CTE yields I = 1 to intCount, so 60 inserts codes 5001 to 5060 in company
        ' 1, shop 1. DELDATE 0 is the value fnc商品_get accepts as not deleted.
        Return "WITH RECURSIVE N(I) AS (SELECT 1 UNION ALL SELECT I + 1 FROM N WHERE I < " & intCount & ") INSERT INTO SYOHN (KAISYA, TENPO, CD, NM, BUMON, MAKER, CLASS, SETDATE, TANABAN, DELDATE) SELECT 1, 1, 5000 + I, '追加品', 1, 1001, 1, 20200101, 100, 0 FROM N"
    End Function
End Class
