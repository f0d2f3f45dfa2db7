Option Strict Off
Option Explicit On

''' <summary>
''' 商品マスタ一覧（F5 表示・F6 即印字・F7 ＰＤＦ の帳票）。
''' gDBTable の 1 行を 1 明細に、コード・品名・規格・部門・メーカー・定価・原価を印字する。
''' 見出しは gstr帳票ヘッダ項目Data（1 CD, 3 NM, 5 KIKAKU, 7 BUMON, 8 MAKER, 9 TEIKA, 55 GENKA）、
''' gDBTable にない列の欄は空白になる。
''' </summary>
Public Class rptSYOHN_Out

    Public Sub New()
        InitializeComponent()

        'ページヘッダー：タイトル・店舗名・作成日
        lblTitle.Text = gHeaderTitle
        lblTenpo.Text = "店舗：" & gstrTenpoNm
        lblDate.Text = "作成日：" & Format(Now, "yyyy/MM/dd HH:mm")

        '列見出し
        lblCD.Text = fncヘッダ項目(1)
        lblNM.Text = fncヘッダ項目(3)
        lblKIKAKU.Text = fncヘッダ項目(5)
        lblBUMON.Text = fncヘッダ項目(7)
        lblMAKER.Text = fncヘッダ項目(8)
        lblTEIKA.Text = fncヘッダ項目(9)
        lblGENKA.Text = fncヘッダ項目(55)
    End Sub

    ''' <summary>
    ''' 帳票ヘッダー項目（画面定義が読まれていなければ空白）
    ''' </summary>
    Private Function fncヘッダ項目(ByVal intIdx As Integer) As String
        If gstr帳票ヘッダ項目Data Is Nothing OrElse intIdx > UBound(gstr帳票ヘッダ項目Data) Then Return ""
        Return Trim(gstr帳票ヘッダ項目Data(intIdx))
    End Function

    Private Sub PageHeader_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageHeader.Format
        'ページ番号
        lblPage.Text = PageNumber & " / " & PageCount & " 頁"
    End Sub

End Class
