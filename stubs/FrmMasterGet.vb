' Stand-in for FrmMASTER_GET.FRM_MASGET (gFrmMs_Get), the master search dialog of a company
' library that no package registry serves. Written from its callers in src/ (Load in
' mFrmSYOHN_Out.Load.vb, subHome_Key_Down in mFrmSYOHN_Out.HomeKeyCsv.vb).
'
' Master numbers (mintInMaster) this dialog lists, code CD and name NM of company mintInKaisya:
'    4 = 店舗     TENPO
'    5 = 仕入先   SIIRE
'    6 = 部門     BUMON
'    7 = クラス   CLASS
'    9 = メーカー MAKER
'   10 = 商品     SYOHN (not deleted, one line a code)
' Any other number lists nothing. The conditions (mblnInCond1_Flag, mblnInCond2_Flag and their
' names and ranges) are taken but limit nothing: the callers always leave both flags False.
' Each time the dialog is shown it lists anew with the first row selected and the grid focused.
' Enter, a double click or the select button chooses the row (mblnOutFlag True, mlngOutCD,
' mstrOutNM); Escape, the cancel button or closing the window leaves mblnOutFlag False.

Imports Mono.Data.Sqlite

Namespace FrmMASTER_GET

    Public Class FRM_MASGET
        Inherits Form

        Public mcnnMate As SqliteConnection
        ''' <summary>ログ出力に使う（ログ先は呼出し元が設定する）</summary>
        Public mobjCmn As New clsCommDB.mclsCommDB

        '検索条件
        Public mintInMaster As Integer
        Public mintInKaisya As Integer
        Public mblnInCond1_Flag As Boolean
        Public mstrInCond1_Name As String
        Public mlngInCond1_From As Long
        Public mlngInCond1_To As Long
        Public mblnInCond2_Flag As Boolean
        Public mstrInCond2_Name As String
        Public mlngInCond2_From As Long
        Public mlngInCond2_To As Long

        '選択結果
        Public mblnOutFlag As Boolean
        Public mlngOutCD As Long
        Public mstrOutNM As String

        Private ReadOnly lblTitle As New Label
        Private WithEvents dgvList As New DataGridView
        Private ReadOnly pnlButton As New Panel
        Private WithEvents btnOK As New Button
        Private WithEvents btnCancel As New Button

        Public Sub New()

            Text = "マスター検索"
            StartPosition = FormStartPosition.CenterParent
            MaximizeBox = False
            MinimizeBox = False
            ShowInTaskbar = False
            Size = New Size(480, 450)

            lblTitle.Dock = DockStyle.Top
            lblTitle.Height = 32
            lblTitle.TextAlign = ContentAlignment.MiddleCenter
            lblTitle.Font = New Font(Font.FontFamily, 12, FontStyle.Bold)

            With dgvList
                .Dock = DockStyle.Fill
                .AutoGenerateColumns = False
                .ReadOnly = True
                .AllowUserToAddRows = False
                .AllowUserToDeleteRows = False
                .AllowUserToResizeRows = False
                .MultiSelect = False
                .SelectionMode = DataGridViewSelectionMode.FullRowSelect
                .RowHeadersVisible = False
                .StandardTab = True
                .Columns.Add(fncColumn("CD", "コード", 130, DataGridViewContentAlignment.MiddleRight))
                .Columns.Add(fncColumn("NM", "名称", 300, DataGridViewContentAlignment.MiddleLeft))
            End With

            pnlButton.Dock = DockStyle.Bottom
            pnlButton.Height = 44
            btnOK.Text = "選択"
            btnOK.Size = New Size(90, 28)
            btnCancel.Text = "キャンセル"
            btnCancel.Size = New Size(90, 28)
            pnlButton.Controls.AddRange(New Control() {btnOK, btnCancel})
            AddHandler pnlButton.Resize, Sub() psbButton_Place()

            ' Docking lays out the last added first, so the grid (Fill) goes in first.
            Controls.AddRange(New Control() {dgvList, lblTitle, pnlButton})
            CancelButton = btnCancel

            psbButton_Place()

        End Sub

        Private Shared Function fncColumn(ByVal strName As String, ByVal strHeader As String, ByVal intWidth As Integer,
                                          ByVal algAlign As DataGridViewContentAlignment) As DataGridViewTextBoxColumn
            Dim col As New DataGridViewTextBoxColumn
            col.Name = strName
            col.DataPropertyName = strName
            col.HeaderText = strHeader
            col.Width = intWidth
            col.SortMode = DataGridViewColumnSortMode.NotSortable
            col.DefaultCellStyle.Alignment = algAlign
            Return col
        End Function

        Private Sub psbButton_Place()
            btnCancel.Location = New Point(pnlButton.ClientSize.Width - btnCancel.Width - 12, 8)
            btnOK.Location = New Point(btnCancel.Left - btnOK.Width - 8, 8)
        End Sub

        ''' <summary>
        ''' 閉じたら呼出し元の入力項目にフォーカスを戻す（Windows がモーダル画面を閉じたときと同じ。
        ''' 呼出し元はその項目の LostFocus で選ばれたコードを受け取る）。
        ''' </summary>
        Public Shadows Function ShowDialog() As DialogResult
            Dim frm呼出し元 As Form = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) f IsNot Me AndAlso f.ContainsFocus)
            Dim ctl入力 As Control = If(frm呼出し元 Is Nothing, Nothing, frm呼出し元.ActiveControl)

            ShowDialog = MyBase.ShowDialog()
            If ctl入力 IsNot Nothing Then ctl入力.Focus()
        End Function

        ''' <summary>
        ''' 表示のたびに条件から一覧を作り直す（ShowDialog ごと。Shown は最初の１回しか来ない）。
        ''' </summary>
        Protected Overrides Sub OnVisibleChanged(ByVal e As EventArgs)

            If Visible Then
                mblnOutFlag = False
                mlngOutCD = 0
                mstrOutNM = ""
                Call psb一覧表示()
                ActiveControl = dgvList
            End If
            MyBase.OnVisibleChanged(e)

        End Sub

        Private Sub psb一覧表示()

            Dim strTable As String = Nothing

            Select Case mintInMaster
                Case 4
                    strTable = "TENPO" : lblTitle.Text = "店舗検索"
                Case 5
                    strTable = "SIIRE" : lblTitle.Text = "仕入先検索"
                Case 6
                    strTable = "BUMON" : lblTitle.Text = "部門検索"
                Case 7
                    strTable = "CLASS" : lblTitle.Text = "クラス検索"
                Case 9
                    strTable = "MAKER" : lblTitle.Text = "メーカー検索"
                Case 10
                    strTable = "SYOHN" : lblTitle.Text = "商品検索"
                Case Else
                    lblTitle.Text = "マスター検索（" & mintInMaster & "）"
            End Select
            Text = lblTitle.Text

            Dim dtb As New DataTable
            dtb.Columns.Add("CD", GetType(Long))
            dtb.Columns.Add("NM", GetType(String))

            If strTable IsNot Nothing Then
                Dim strSQL As String
                If strTable = "SYOHN" Then
                    strSQL = "SELECT CD, MIN(NM) AS NM FROM SYOHN WHERE KAISYA = @KAISYA AND DELDATE = 0 GROUP BY CD"
                Else
                    strSQL = "SELECT CD, NM FROM " & strTable & " WHERE KAISYA = @KAISYA"
                End If
                strSQL &= " ORDER BY CD"

                Try
                    clsCommDB.mclsCommDB.psbSQL_Fill(mcnnMate, strSQL, dtb, "@KAISYA", mintInKaisya)
                Catch ex As Exception
                    mobjCmn.psbログ出力("FRM_MASGET,SQLエラー," & ex.Message & "," & strSQL)
                End Try
            End If

            dgvList.DataSource = dtb
            If dgvList.Rows.Count > 0 Then
                dgvList.CurrentCell = dgvList.Rows(0).Cells(0)
                dgvList.Rows(0).Selected = True
            End If

        End Sub

        ''' <summary>
        ''' 現在行を選んで閉じる（行が無ければ何もしない）。
        ''' </summary>
        Private Sub psb選択()

            If dgvList.CurrentRow Is Nothing Then Exit Sub

            mlngOutCD = CLng(dgvList.CurrentRow.Cells("CD").Value)
            mstrOutNM = dgvList.CurrentRow.Cells("NM").Value.ToString
            mblnOutFlag = True
            DialogResult = DialogResult.OK

        End Sub

        Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As Keys) As Boolean

            ' Enter chooses the row instead of moving the grid down a line.
            If keyData = Keys.Enter AndAlso Not btnCancel.Focused Then
                Call psb選択()
                Return True
            End If
            Return MyBase.ProcessCmdKey(msg, keyData)

        End Function

        Private Sub dgvList_CellDoubleClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles dgvList.CellDoubleClick
            If e.RowIndex >= 0 Then Call psb選択()
        End Sub

        Private Sub btnOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnOK.Click
            Call psb選択()
        End Sub

        Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCancel.Click
            mblnOutFlag = False
            DialogResult = DialogResult.Cancel
        End Sub

    End Class

End Namespace
