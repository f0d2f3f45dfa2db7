' Plain stand-in for ActiveReports, a commercial report engine that no package registry serves:
' the viewer control. Written from its caller, src/mFrmRptPrint.vb (src/mFrmSYOHN_Out.Grid.vb only
' imports this namespace). It shows the pages of a ReportDocument one at a time, scaled to the
' control's width, with buttons (and PageUp / PageDown) for the previous and next page.

Namespace ActiveReports.Controls

    Public Class ReportViewer
        Inherits System.Windows.Forms.UserControl

        Private ReadOnly pnlBar As New Panel
        Private ReadOnly btnPrev As New Button
        Private ReadOnly btnNext As New Button
        Private ReadOnly lblPage As New Label
        Private ReadOnly pnlBody As New Panel
        Private ReadOnly picPage As New PictureBox
        Private mDocument As ActiveReports.ReportDocument
        Private mPage As Integer

        Public Sub New()
            pnlBody.Dock = DockStyle.Fill
            pnlBody.AutoScroll = True
            pnlBody.BackColor = Color.DimGray
            picPage.SizeMode = PictureBoxSizeMode.AutoSize
            picPage.BackColor = Color.White
            pnlBody.Controls.Add(picPage)
            AddHandler pnlBody.Resize, Sub() ShowPage()

            pnlBar.Dock = DockStyle.Top
            pnlBar.Height = 32
            btnPrev.Text = "◀ 前頁"
            btnPrev.SetBounds(4, 3, 90, 26)
            btnNext.Text = "次頁 ▶"
            btnNext.SetBounds(98, 3, 90, 26)
            lblPage.SetBounds(200, 8, 160, 20)
            AddHandler btnPrev.Click, Sub() PreviousPage()
            AddHandler btnNext.Click, Sub() NextPage()
            pnlBar.Controls.AddRange(New Control() {btnPrev, btnNext, lblPage})

            ' The Fill panel first, so that the docked bar takes the top strip.
            Controls.Add(pnlBody)
            Controls.Add(pnlBar)
            Font = New Font("IPAGothic", 10.0!)
        End Sub

        ''' <summary>The pages to show; setting it shows page 1.</summary>
        Public Property Document As ActiveReports.ReportDocument
            Get
                Return mDocument
            End Get
            Set(ByVal value As ActiveReports.ReportDocument)
                mDocument = value
                mPage = 1
                ShowPage()
            End Set
        End Property

        ''' <summary>The page shown, from 1.</summary>
        Public Property CurrentPage As Integer
            Get
                Return mPage
            End Get
            Set(ByVal value As Integer)
                mPage = value
                ShowPage()
            End Set
        End Property

        Public Sub NextPage()
            CurrentPage = mPage + 1
        End Sub

        Public Sub PreviousPage()
            CurrentPage = mPage - 1
        End Sub

        Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As Keys) As Boolean
            Select Case keyData
                Case Keys.PageDown
                    NextPage()
                    Return True
                Case Keys.PageUp
                    PreviousPage()
                    Return True
            End Select
            Return MyBase.ProcessCmdKey(msg, keyData)
        End Function

        ''' <summary>Draws page mPage (kept within the document) at the width of the control.</summary>
        Private Sub ShowPage()
            Dim count As Integer = If(mDocument Is Nothing, 0, mDocument.Pages.Count)
            mPage = Math.Max(1, Math.Min(mPage, count))
            btnPrev.Enabled = mPage > 1
            btnNext.Enabled = mPage < count
            lblPage.Text = If(count = 0, "", mPage & " / " & count & " 頁")
            Dim old As Image = picPage.Image
            picPage.Image = Nothing
            If old IsNot Nothing Then old.Dispose()
            If count = 0 Then Return

            Dim page As ActiveReports.ReportPage = mDocument.Pages(mPage - 1)
            Dim width As Integer = pnlBody.ClientSize.Width - SystemInformation.VerticalScrollBarWidth - 32
            Dim dpi As Single = Math.Max(40.0!, Math.Min(200.0!, width / (page.Width / 25.4!)))
            pnlBody.AutoScrollPosition = New Point(0, 0)
            picPage.Image = page.ToBitmap(dpi)
            picPage.Location = New Point(Math.Max(8, (pnlBody.ClientSize.Width - picPage.Width) \ 2), 8)
        End Sub

    End Class

End Namespace
