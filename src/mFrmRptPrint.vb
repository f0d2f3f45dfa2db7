Option Strict Off
Option Explicit On

''' <summary>
''' 印刷フォーム（F5 表示・F6 即印字・F7 ＰＤＦ）。帳票 rptSYOHN_Out に gDBTable を流し、
''' gintPrintType で出力先を選ぶ：1 プレビュー（閉じるまで表示）、2 gstrIniプリンターへ印刷して閉じる、
''' 3 gobjCommDB.mstrCSV_Write_File_Name（fncPDFFile_Out で選ばれたファイル）へＰＤＦを書いて閉じる。
''' </summary>
Public Class mFrmRptPrint

    ''' <summary>
    ''' Created in Load and disposed in FormClosed; it stays Nothing if the constructor throws.
    ''' </summary>
    Private mrpt As rptSYOHN_Out
    Private mblnエラー As Boolean

    Private Sub mFrmRptPrint_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Choose is 1-based: 1 gives 印刷プレビュー, 2 gives 印刷 and 3 gives ＰＤＦ出力. Any other value gives
        ' Nothing, which leaves only the title and the space.
        Me.Text = gHeaderTitle & "　" & Choose(gintPrintType, "印刷プレビュー", "印刷", "ＰＤＦ出力")

        Try
            '帳票作成
            mrpt = New rptSYOHN_Out
            mrpt.DataSource = gDBTable
            ' Run lays out the pages from gDBTable, and this call fills the Document used below.
            mrpt.Run()

            ' A value outside 1 to 3 matches no Case, so nothing is output and Shown then closes
            ' the form.
            Select Case gintPrintType
                Case 1 'プレビュー
                    arvMain.Document = mrpt.Document
                Case 2 '即印字
                    mrpt.Document.Print(gstrIniプリンター)
                Case 3 'ＰＤＦ
                    mrpt.Document.ExportPdf(gobjCommDB.mstrCSV_Write_File_Name)
            End Select

        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
            mblnエラー = True
        End Try

    End Sub

    Private Sub mFrmRptPrint_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        '印刷・ＰＤＦは出力が済んだので閉じる（エラーのときも閉じる）
        If gintPrintType <> 1 Or mblnエラー Then Me.Close()
    End Sub

    Private Sub mFrmRptPrint_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        'Esc・F1 で閉じる
        If e.KeyCode = Keys.Escape Or e.KeyCode = Keys.F1 Then Me.Close()
    End Sub

    Private Sub mFrmRptPrint_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' The viewer is detached before mrpt is disposed, so it keeps no reference to the disposed
        ' report's document.
        arvMain.Document = Nothing
        If mrpt IsNot Nothing Then mrpt.Dispose()
        mrpt = Nothing
    End Sub

End Class
