Imports ActiveReports

' 商品マスタ一覧の帳票レイアウト（ActiveReports の代替品 stubs/ActiveReports.vb で動く）。
' 位置・大きさは mm、文字の大きさは pt。A4 縦、余白 10mm、印字幅 190mm。
Partial Class rptSYOHN_Out
    Inherits ActiveReports.ActiveReport

    Friend WithEvents PageHeader As Section
    Friend WithEvents Detail As Section
    Friend WithEvents PageFooter As Section

    'ページヘッダー
    Friend WithEvents lblTitle As ReportLabel
    Friend WithEvents lblTenpo As ReportLabel
    Friend WithEvents lblDate As ReportLabel
    Friend WithEvents lblPage As ReportLabel
    Friend WithEvents lblCD As ReportLabel
    Friend WithEvents lblNM As ReportLabel
    Friend WithEvents lblKIKAKU As ReportLabel
    Friend WithEvents lblBUMON As ReportLabel
    Friend WithEvents lblMAKER As ReportLabel
    Friend WithEvents lblTEIKA As ReportLabel
    Friend WithEvents lblGENKA As ReportLabel
    Friend WithEvents linHeader1 As ReportLine
    Friend WithEvents linHeader2 As ReportLine

    '明細
    Friend WithEvents txtCD As ReportTextBox
    Friend WithEvents txtNM As ReportTextBox
    Friend WithEvents txtKIKAKU As ReportTextBox
    Friend WithEvents txtBUMON As ReportTextBox
    Friend WithEvents txtMAKER As ReportTextBox
    Friend WithEvents txtTEIKA As ReportTextBox
    Friend WithEvents txtGENKA As ReportTextBox

    'ページフッター
    Friend WithEvents linFooter As ReportLine

    Private Sub InitializeComponent()
        Const FONT_NAME As String = "IPAGothic"

        '
        'PageHeader（高さ 31mm）
        '
        Me.lblTitle = New ReportLabel With {.Name = "lblTitle", .Location = New PointF(0!, 0!), .Size = New SizeF(190.0!, 10.0!),
            .Alignment = TextAlignment.Center, .Font = New Font(FONT_NAME, 16.0!, FontStyle.Bold)}
        Me.lblTenpo = New ReportLabel With {.Name = "lblTenpo", .Location = New PointF(0!, 12.0!), .Size = New SizeF(110.0!, 6.0!),
            .Font = New Font(FONT_NAME, 10.0!)}
        Me.lblDate = New ReportLabel With {.Name = "lblDate", .Location = New PointF(110.0!, 12.0!), .Size = New SizeF(80.0!, 6.0!),
            .Alignment = TextAlignment.Right, .Font = New Font(FONT_NAME, 9.0!)}
        Me.lblPage = New ReportLabel With {.Name = "lblPage", .Location = New PointF(110.0!, 18.0!), .Size = New SizeF(80.0!, 6.0!),
            .Alignment = TextAlignment.Right, .Font = New Font(FONT_NAME, 9.0!)}
        Me.linHeader1 = New ReportLine With {.Name = "linHeader1", .Location = New PointF(0!, 24.5!), .Size = New SizeF(190.0!, 0!)}
        Me.lblCD = New ReportLabel With {.Name = "lblCD", .Location = New PointF(0!, 25.0!), .Size = New SizeF(28.0!, 5.5!),
            .Alignment = TextAlignment.Right, .Font = New Font(FONT_NAME, 8.0!)}
        Me.lblNM = New ReportLabel With {.Name = "lblNM", .Location = New PointF(30.0!, 25.0!), .Size = New SizeF(62.0!, 5.5!),
            .Alignment = TextAlignment.Center, .Font = New Font(FONT_NAME, 8.0!)}
        Me.lblKIKAKU = New ReportLabel With {.Name = "lblKIKAKU", .Location = New PointF(94.0!, 25.0!), .Size = New SizeF(24.0!, 5.5!),
            .Alignment = TextAlignment.Center, .Font = New Font(FONT_NAME, 8.0!)}
        Me.lblBUMON = New ReportLabel With {.Name = "lblBUMON", .Location = New PointF(120.0!, 25.0!), .Size = New SizeF(12.0!, 5.5!),
            .Alignment = TextAlignment.Center, .Font = New Font(FONT_NAME, 8.0!)}
        Me.lblMAKER = New ReportLabel With {.Name = "lblMAKER", .Location = New PointF(134.0!, 25.0!), .Size = New SizeF(14.0!, 5.5!),
            .Alignment = TextAlignment.Center, .Font = New Font(FONT_NAME, 8.0!)}
        Me.lblTEIKA = New ReportLabel With {.Name = "lblTEIKA", .Location = New PointF(150.0!, 25.0!), .Size = New SizeF(20.0!, 5.5!),
            .Alignment = TextAlignment.Right, .Font = New Font(FONT_NAME, 8.0!)}
        Me.lblGENKA = New ReportLabel With {.Name = "lblGENKA", .Location = New PointF(172.0!, 25.0!), .Size = New SizeF(18.0!, 5.5!),
            .Alignment = TextAlignment.Right, .Font = New Font(FONT_NAME, 8.0!)}
        Me.linHeader2 = New ReportLine With {.Name = "linHeader2", .Location = New PointF(0!, 30.5!), .Size = New SizeF(190.0!, 0!)}
        Me.PageHeader = New Section(SectionType.PageHeader, 31.0!) With {.Name = "PageHeader"}
        Me.PageHeader.Controls.AddRange(New ReportControl() {Me.lblTitle, Me.lblTenpo, Me.lblDate, Me.lblPage, Me.linHeader1,
            Me.lblCD, Me.lblNM, Me.lblKIKAKU, Me.lblBUMON, Me.lblMAKER, Me.lblTEIKA, Me.lblGENKA, Me.linHeader2})
        '
        'Detail（1 行 5.5mm、A4 で 1 頁 43 行）
        '
        Me.txtCD = New ReportTextBox With {.Name = "txtCD", .DataField = "CD", .OutputFormat = "#0",
            .Location = New PointF(0!, 0!), .Size = New SizeF(28.0!, 5.5!), .Alignment = TextAlignment.Right, .Font = New Font(FONT_NAME, 8.0!)}
        Me.txtNM = New ReportTextBox With {.Name = "txtNM", .DataField = "NM",
            .Location = New PointF(30.0!, 0!), .Size = New SizeF(62.0!, 5.5!), .Alignment = TextAlignment.Left, .Font = New Font(FONT_NAME, 8.0!)}
        Me.txtKIKAKU = New ReportTextBox With {.Name = "txtKIKAKU", .DataField = "KIKAKU",
            .Location = New PointF(94.0!, 0!), .Size = New SizeF(24.0!, 5.5!), .Alignment = TextAlignment.Left, .Font = New Font(FONT_NAME, 8.0!)}
        Me.txtBUMON = New ReportTextBox With {.Name = "txtBUMON", .DataField = "BUMON", .OutputFormat = "#0",
            .Location = New PointF(120.0!, 0!), .Size = New SizeF(12.0!, 5.5!), .Alignment = TextAlignment.Center, .Font = New Font(FONT_NAME, 8.0!)}
        Me.txtMAKER = New ReportTextBox With {.Name = "txtMAKER", .DataField = "MAKER", .OutputFormat = "#0",
            .Location = New PointF(134.0!, 0!), .Size = New SizeF(14.0!, 5.5!), .Alignment = TextAlignment.Center, .Font = New Font(FONT_NAME, 8.0!)}
        Me.txtTEIKA = New ReportTextBox With {.Name = "txtTEIKA", .DataField = "TEIKA", .OutputFormat = "#,##0.00",
            .Location = New PointF(150.0!, 0!), .Size = New SizeF(20.0!, 5.5!), .Alignment = TextAlignment.Right, .Font = New Font(FONT_NAME, 8.0!)}
        Me.txtGENKA = New ReportTextBox With {.Name = "txtGENKA", .DataField = "GENKA", .OutputFormat = "#,##0",
            .Location = New PointF(172.0!, 0!), .Size = New SizeF(18.0!, 5.5!), .Alignment = TextAlignment.Right, .Font = New Font(FONT_NAME, 8.0!)}
        Me.Detail = New Section(SectionType.Detail, 5.5!) With {.Name = "Detail"}
        Me.Detail.Controls.AddRange(New ReportControl() {Me.txtCD, Me.txtNM, Me.txtKIKAKU, Me.txtBUMON, Me.txtMAKER, Me.txtTEIKA, Me.txtGENKA})
        '
        'PageFooter（高さ 8mm）
        '
        Me.linFooter = New ReportLine With {.Name = "linFooter", .Location = New PointF(0!, 1.0!), .Size = New SizeF(190.0!, 0!)}
        Me.PageFooter = New Section(SectionType.PageFooter, 8.0!) With {.Name = "PageFooter"}
        Me.PageFooter.Controls.Add(Me.linFooter)
        '
        'rptSYOHN_Out（A4 縦）
        '
        Me.PageWidth = 210.0!
        Me.PageHeight = 297.0!
        Me.MarginLeft = 10.0!
        Me.MarginTop = 10.0!
        Me.MarginBottom = 10.0!
        Me.Sections.AddRange(New Section() {Me.PageHeader, Me.Detail, Me.PageFooter})
    End Sub

End Class
