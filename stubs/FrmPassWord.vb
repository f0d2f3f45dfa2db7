' Stand-in for the password dialog of cls共通処理 (gobjPassWord), a company library that no
' package registry serves. Written from its caller, FrmSYOHN_Out_設定.vb: ShowDialog, then
' mintPassWord holds what was typed as a number (digits only, at most 9, so 0 to 999999999), or
' C_入力なし when nothing of that kind was given or the dialog was cancelled or closed. No super
' password equals C_入力なし (clsCommDB reads a missing or negative one as -1).

Imports System.Globalization

Namespace cls共通処理

    Public Class FrmPassWord
        Inherits Form

        ''' <summary>数字の入力が無いときの答え（どのパスワードとも合わない）</summary>
        Public Const C_入力なし As Integer = Integer.MinValue

        ''' <summary>入力されたパスワード（数字でない・空・キャンセル・閉じたときは C_入力なし）</summary>
        Public mintPassWord As Integer

        Private ReadOnly lblPassWord As New Label
        Private ReadOnly txtPassWord As New TextBox
        Private WithEvents btnOK As New Button
        Private WithEvents btnCancel As New Button

        Public Sub New()

            Text = "パスワード入力"
            FormBorderStyle = FormBorderStyle.FixedDialog
            MaximizeBox = False
            MinimizeBox = False
            ShowInTaskbar = False
            StartPosition = FormStartPosition.CenterParent
            ClientSize = New Size(300, 120)

            lblPassWord.Text = "パスワードを入力してください。"
            lblPassWord.SetBounds(20, 15, 260, 20)

            txtPassWord.PasswordChar = "*"c
            txtPassWord.MaxLength = 9
            txtPassWord.SetBounds(20, 40, 260, 24)

            btnOK.Text = "ＯＫ"
            btnOK.SetBounds(100, 80, 85, 28)
            btnCancel.Text = "キャンセル"
            btnCancel.SetBounds(195, 80, 85, 28)

            Controls.AddRange(New Control() {lblPassWord, txtPassWord, btnOK, btnCancel})
            AcceptButton = btnOK
            CancelButton = btnCancel

        End Sub

        Protected Overrides Sub OnVisibleChanged(ByVal e As EventArgs)
            ' Each ShowDialog starts empty.
            If Visible Then
                mintPassWord = C_入力なし
                txtPassWord.Text = ""
                ActiveControl = txtPassWord
            End If
            MyBase.OnVisibleChanged(e)
        End Sub

        Private Sub btnOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnOK.Click
            If Not Integer.TryParse(txtPassWord.Text.Trim, NumberStyles.None, CultureInfo.InvariantCulture, mintPassWord) Then
                mintPassWord = C_入力なし
            End If
            DialogResult = DialogResult.OK
        End Sub

        Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCancel.Click
            mintPassWord = C_入力なし
            DialogResult = DialogResult.Cancel
        End Sub

    End Class

End Namespace
