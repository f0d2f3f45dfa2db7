Option Strict Off
Option Explicit On

Imports System
Imports ActiveReports.Controls
Imports Microsoft.VisualBasic.FileIO
Imports System.Windows.Forms.DataGridViewContentAlignment
Imports cls共通処理
Imports System.Text.Encoding
Imports cntFkeyPanel86




Partial Public Class mFrmSYOHN_Out
    Inherits System.Windows.Forms.Form



    '商品マスタ用DataGrid

    Private Sub subデータグリッド編集()

        ' Rebuilds dgvBody's columns from gDBTable. All existing columns are removed first. Then
        ' each table column whose name is listed below and whose gbln有効 flag is True gets one text
        ' column, with a heading from gstr帳票ヘッダ項目Data, a fixed pixel width, a display format and
        ' an alignment. Columns bind by DataPropertyName, so each name here has to match a column
        ' of the data bound to the grid.
        Dim L_ipos As Integer
        ' Counter shared by two loops. It first runs downward over the grid's columns while they
        ' are removed, then upward over gDBTable's columns while new ones are built. Its value
        ' after the first loop never matters, because the second For sets it again before use.
        Dim L_idx As Integer
        ' Holds the column being built for the current table field. When the shared insert at the
        ' end of a pass checks it, it is either Nothing or a column not yet in the grid. The EOSCD
        ' path is the only place where it is inserted and then replaced inside a single pass.
        Dim colDGVCol As DataGridViewTextBoxColumn
        Dim dgcb As DataGridViewButtonColumn
        ' Name of the current gDBTable column, compared against the Case labels below. A table
        ' column whose name does not match a label exactly falls through the Select with nothing
        ' built, so it never appears in the grid.
        Dim DBCol As String


        colDGVCol = New DataGridViewTextBoxColumn


        '============================================================
        'グリッド内 全列を解除
        For L_idx = dgvBody.Columns.Count - 1 To 0 Step -1
            ' Removing from the highest index down keeps every remaining index valid. An upward
            ' loop calling RemoveAt(L_idx) would shift later columns left under it. With columns
            ' A, B, C and D it would remove A, then C, and then throw at index 2 because only two
            ' columns remain. The loop bound is read once when the loop starts.
            dgvBody.Columns.RemoveAt(L_idx)
        Next
        '============================================================

        'ファンクション列の作成
        dgcb = New DataGridViewButtonColumn
        '============================================================
        colDGVCol = Nothing

        ' Insert position for the next column. It starts at 0 because the grid was just emptied.
        ' colDGVCol is Nothing at this point, and the insert check at the end of each pass relies
        ' on that.
        L_ipos = 0

        ' One pass per column of gDBTable. A table column whose name has no Case below never
        ' becomes a grid column. A Case whose name is not in the table is never reached.
        For L_idx = 0 To gDBTable.Columns.Count - 1
            ' Table columns are read in index order, and that order sets the grid's left-to-right
            ' order. The grid follows the table, not the order of the Cases below.
            DBCol = gDBTable.Columns(L_idx).ColumnName
            ' Each field name owns exactly one Case. To show a new field, add a Case with its own
            ' flag index and heading index. The shared insert after End Select needs no change,
            ' because it handles any branch that leaves a column in colDGVCol.
            Select Case DBCol
                ' Every branch follows the same rule: build the column only when its gbln有効 flag
                ' is True, otherwise leave colDGVCol as Nothing. The flag index and the heading
                ' index into gstr帳票ヘッダ項目Data are separate numbers (here flag 3 and heading 1).
                ' Changing either array means checking each branch.
                Case "CD"
                    ' Flag index 3 controls CD. Flag numbers in this Select do not follow the Case
                    ' order: CD uses 3, SCD 4 and NM 5, but CLASS uses 10 before BUMON's 8. Check
                    ' each branch's number on its own before changing gbln有効.
                    If gbln有効(3) = True Then
                        colDGVCol = New DataGridViewTextBoxColumn
                        ' Name identifies the column inside dgvBody.Columns, while
                        ' DataPropertyName picks the field of the bound data whose value fills the
                        ' cells. Both are CD here.
                        colDGVCol.Name = "CD"
                        colDGVCol.DataPropertyName = "CD"
                        ' Only CD, SCD, EOSCD and NM can be sorted by clicking the heading; every
                        ' other column is NotSortable.
                        colDGVCol.SortMode = DataGridViewColumnSortMode.Automatic
                        colDGVCol.Width = 90
                        ' Format "#0" shows a numeric value as a whole number with at least one
                        ' digit and no group separators. For example, 0 shows "0", 12345 shows
                        ' "12345" and 12.6 is rounded to "13". A value held as text is not a
                        ' formattable number, so it is displayed unchanged.
                        colDGVCol.DefaultCellStyle.Format = "#0"
                        colDGVCol.HeaderText = gstr帳票ヘッダ項目Data(1)
                        ' Alignment convention in this method: amounts and quantities are
                        ' right-aligned and short codes centered. Names and free text are
                        ' left-aligned under a centered heading.
                        colDGVCol.HeaderCell.Style.Alignment = MiddleRight 'ヘッダーの位置調整
                        ' Heading and cells share the right alignment, so the digits line up under
                        ' the heading text.
                        colDGVCol.DefaultCellStyle.Alignment = MiddleRight 'ボディの位置調整
                    End If
                Case "SCD"
                    ' SCD uses flag 4 and heading 2. The column built in this branch stays in
                    ' colDGVCol until either the EOSCD step below inserts it early or the shared
                    ' insert after End Select adds it.
                    If gbln有効(4) = True Then
                        colDGVCol = New DataGridViewTextBoxColumn
                        colDGVCol.Name = "SCD"
                        colDGVCol.DataPropertyName = "SCD"
                        colDGVCol.SortMode = DataGridViewColumnSortMode.Automatic
                        colDGVCol.Width = 90
                        colDGVCol.DefaultCellStyle.Format = "#0"
                        colDGVCol.HeaderText = gstr帳票ヘッダ項目Data(2)
                        colDGVCol.HeaderCell.Style.Alignment = MiddleRight 'ヘッダーの位置調整
                        colDGVCol.DefaultCellStyle.Alignment = MiddleRight 'ボディの位置調整
                    End If

                    ' When gintEOSCD is 1, the EOSCD column must sit directly after SCD. SCD is
                    ' therefore inserted here, early, instead of at the shared insert below.
                    ' colDGVCol is then reused for EOSCD, which the shared insert adds at the next
                    ' position. EOSCD is added whenever gintEOSCD is 1, even with the SCD flag
                    ' off, but only when the table has a column named SCD, because this is the
                    ' only place it is built. No Case exists for a table column named EOSCD.
                    If gintEOSCD = 1 Then '14/04/24 Start
                        ' With the SCD flag off, colDGVCol is still Nothing here, so the early
                        ' insert is skipped and EOSCD takes SCD's place in the order.
                        If Not colDGVCol Is Nothing Then
                            ' SCD is inserted at L_ipos now. EOSCD is then inserted by the shared
                            ' code at the next position, directly to its right. For example, with
                            ' CD already at 0, SCD goes in at 1 and EOSCD at 2.
                            dgvBody.Columns.Insert(L_ipos, colDGVCol)
                            ' Cleared right after the insert. The next assignment replaces it
                            ' anyway, but the reset keeps the rule that colDGVCol never holds a
                            ' column that is already in the grid.
                            colDGVCol = Nothing
                            ' Advanced so that L_ipos again equals the number of columns in the
                            ' grid before EOSCD is placed.
                            L_ipos = L_ipos + 1
                        End If
                        ' This column is not inserted here. It leaves the Select in colDGVCol, and
                        ' the shared insert adds it. When CD and SCD are both shown, this single
                        ' pass adds two columns and L_ipos rises by 2 in total.
                        colDGVCol = New DataGridViewTextBoxColumn
                        colDGVCol.Name = "EOSCD"
                        colDGVCol.DataPropertyName = "EOSCD"
                        colDGVCol.SortMode = DataGridViewColumnSortMode.Automatic
                        colDGVCol.Width = 90
                        ' Format "#" has no required digit, so a numeric 0 shows as an empty cell,
                        ' while 4901234 shows "4901234". Under SCD's "#0", the same 0 would show
                        ' "0". Text values pass through unformatted.
                        colDGVCol.DefaultCellStyle.Format = "#"
                        ' The heading is fixed text, not an entry of gstr帳票ヘッダ項目Data, so heading
                        ' settings never rename this column.
                        colDGVCol.HeaderText = "EOSCD"
                        colDGVCol.HeaderCell.Style.Alignment = MiddleRight 'ヘッダーの位置調整
                        colDGVCol.DefaultCellStyle.Alignment = MiddleRight 'ボディの位置調整
                    End If '14/04/24 End
                ' NM uses flag 5 and heading 3. At 320 pixels it is the widest fixed width set in
                ' this method, leaving room for long product names.
                Case "NM"
                    If gbln有効(5) = True Then
                        colDGVCol = New DataGridViewTextBoxColumn
                        'ボディへのカラム設定
                        colDGVCol.Name = "NM"
                        colDGVCol.DataPropertyName = "NM"
                        colDGVCol.SortMode = DataGridViewColumnSortMode.Automatic
                        colDGVCol.Width = 320
                        colDGVCol.HeaderText = gstr帳票ヘッダ項目Data(3)
                        colDGVCol.HeaderCell.Style.Alignment = MiddleCenter 'ヘッダーの位置調整
                        colDGVCol.DefaultCellStyle.Alignment = MiddleLeft 'ボディの位置調整
                    End If
                Case "KANA"
                    ' KANA uses flag 6 and heading 4. Unlike NM above, it is NotSortable, so
                    ' clicking its heading does not reorder the rows.
                    If gbln有効(6) = True Then
                        colDGVCol = New DataGridViewTextBoxColumn
                        'ボディへのカラム設定
                        colDGVCol.Name = "KANA"
                        colDGVCol.DataPropertyName = "KANA"
                        colDGVCol.SortMode = DataGridViewColumnSortMode.NotSortable
                        colDGVCol.Width = 130
                        colDGVCol.HeaderText = gstr帳票ヘッダ項目Data(4)
                        colDGVCol.HeaderCell.Style.Alignment = MiddleCenter 'ヘッダーの位置調整
                        colDGVCol.DefaultCellStyle.Alignment = MiddleLeft 'ボディの位置調整
                    End If
                Case "KIKAKU"
                    ' KIKAKU uses flag 7 and heading 5 and is 100 pixels wide. It sets no Format,
                    ' so its text appears exactly as the data holds it, left-aligned.
                    If gbln有効(7) = True Then
                        colDGVCol = New DataGridViewTextBoxColumn
                        'ボディへのカラム設定
                        colDGVCol.Name = "KIKAKU"
                        colDGVCol.DataPropertyName = "KIKAKU"
                        colDGVCol.SortMode = DataGridViewColumnSortMode.NotSortable
                        colDGVCol.Width = 100
                        colDGVCol.HeaderText = gstr帳票ヘッダ項目Data(5)
                        colDGVCol.HeaderCell.Style.Alignment = MiddleCenter 'ヘッダーの位置調整
                        colDGVCol.DefaultCellStyle.Alignment = MiddleLeft 'ボディの位置調整
                    End If
                Case "CLASS"
                    ' The same number can be a flag index in one branch and a heading index in
                    ' another. 10 is CLASS's flag and IDKIN's heading, so the two arrays are not
                    ' aligned entry for entry.
                    If gbln有効(10) = True Then
                        colDGVCol = New DataGridViewTextBoxColumn
                        'ボディへのカラム設定
                        colDGVCol.Name = "CLASS"
                        colDGVCol.DataPropertyName = "CLASS"
                        colDGVCol.SortMode = DataGridViewColumnSortMode.NotSortable
                        colDGVCol.Width = 40
                        ' "#0" in a narrow 40-pixel centered column. A class value of 7 shows "7",
                        ' and a fractional value is rounded to a whole number.
                        colDGVCol.DefaultCellStyle.Format = "#0"
                        colDGVCol.HeaderText = gstr帳票ヘッダ項目Data(6)
                        colDGVCol.HeaderCell.Style.Alignment = MiddleCenter 'ヘッダーの位置調整
                        colDGVCol.DefaultCellStyle.Alignment = MiddleCenter 'ボディの位置調整
                    End If
                Case "BUMON"
                    ' BUMON uses flag 8 but heading 7. With CLASS above (flag 10, heading 6) and
                    ' MAKER below (flag 9, heading 8), the two arrays clearly run in different
                    ' orders.
                    If gbln有効(8) = True Then
                        colDGVCol = New DataGridViewTextBoxColumn
                        'ボディへのカラム設定
                        colDGVCol.Name = "BUMON"
                        colDGVCol.DataPropertyName = "BUMON"
                        colDGVCol.SortMode = DataGridViewColumnSortMode.NotSortable
                        colDGVCol.Width = 40
                        colDGVCol.DefaultCellStyle.Format = "#0"
                        colDGVCol.HeaderText = gstr帳票ヘッダ項目Data(7)
                        colDGVCol.HeaderCell.Style.Alignment = MiddleCenter 'ヘッダーの位置調整
                        colDGVCol.DefaultCellStyle.Alignment = MiddleCenter 'ボディの位置調整
                    End If
                Case "MAKER"
                    ' MAKER uses flag 9 and heading 8. It is 60 pixels wide with a centered "#0"
                    ' format, so 123 shows "123".
                    If gbln有効(9) = True Then
                        colDGVCol = New DataGridViewTextBoxColumn
                        'ボディへのカラム設定
                        colDGVCol.Name = "MAKER"
                        colDGVCol.DataPropertyName = "MAKER"
                        colDGVCol.SortMode = DataGridViewColumnSortMode.NotSortable
                        colDGVCol.Width = 60
                        colDGVCol.DefaultCellStyle.Format = "#0"
                        colDGVCol.HeaderText = gstr帳票ヘッダ項目Data(8)
                        colDGVCol.HeaderCell.Style.Alignment = MiddleCenter 'ヘッダーの位置調整
                        colDGVCol.DefaultCellStyle.Alignment = MiddleCenter 'ボディの位置調整
                    End If
                Case "TEIKA"
                    ' TEIKA and IDKIN use flags 30 and 31, far from the neighbouring flags 8 and
                    ' 9, while their headings 9 and 10 continue the sequence. Heading numbers run
                    ' 1 to 76 in the same order as the Cases. Inserting a new Case in the middle
                    ' with a new heading entry therefore means renumbering every later heading
                    ' index.
                    If gbln有効(30) = True Then
                        colDGVCol = New DataGridViewTextBoxColumn
                        'ボディへのカラム設定
                        colDGVCol.Name = "TEIKA"
                        colDGVCol.DataPropertyName = "TEIKA"
                        colDGVCol.SortMode = DataGridViewColumnSortMode.NotSortable
                        colDGVCol.Width = 100
                        ' The VB literal "\\#,##0.00" holds two backslashes. In a .NET custom
                        ' numeric format the first escapes the second, so each cell begins with
                        ' one literal backslash. The amount follows with the current culture's
                        ' group separators and two decimals. For example, 1234.5 shows "\1,234.50"
                        ' and 0 shows "\0.00". Japanese fonts commonly draw that backslash as a
                        ' yen sign.
                        colDGVCol.DefaultCellStyle.Format = "\\#,##0.00"
                        colDGVCol.HeaderText = gstr帳票ヘッダ項目Data(9)
                        colDGVCol.HeaderCell.Style.Alignment = MiddleRight 'ヘッダーの位置調整
                        colDGVCol.DefaultCellStyle.Alignment = MiddleRight 'ボディの位置調整
                    End If
                Case "IDKIN"
                    ' IDKIN uses flag 31 and heading 10 with the same currency format and right
                    ' alignment as TEIKA. Every later column with this Format string displays its
                    ' amount the same way.
                    If gbln有効(31) = True Then
                        colDGVCol = New DataGridViewTextBoxColumn
                        'ボディへのカラム設定
                        colDGVCol.Name = "IDKIN"
                        colDGVCol.DataPropertyName = "IDKIN"
                        colDGVCol.SortMode = DataGridViewColumnSortMode.NotSortable
                        colDGVCol.Width = 100
                        colDGVCol.DefaultCellStyle.Format = "\\#,##0.00"
                        colDGVCol.HeaderText = gstr帳票ヘッダ項目Data(10)
                        colDGVCol.HeaderCell.Style.Alignment = MiddleRight 'ヘッダーの位置調整
                        colDGVCol.DefaultCellStyle.Alignment = MiddleRight 'ボディの位置調整
                    End If
                Case "URITAX"
                    ' URITAX uses flag 15 and heading 11. Format "0" gives a whole number with no
                    ' separators: 8 shows "8" and 1.6 shows "2".
                    If gbln有効(15) = True Then
                        colDGVCol = New DataGridViewTextBoxColumn
                        'ボディへのカラム設定
                        colDGVCol.Name = "URITAX"
                        colDGVCol.DataPropertyName = "URITAX"
                        colDGVCol.SortMode = DataGridViewColumnSortMode.NotSortable
                        colDGVCol.Width = 60
                        ' Unlike "#0", "0" is the bare one-digit form. It behaves the same for
                        ' whole numbers, always showing at least one digit, so 0 shows "0".
                        colDGVCol.DefaultCellStyle.Format = "0"
                        colDGVCol.HeaderText = gstr帳票ヘッダ項目Data(11)
                        colDGVCol.HeaderCell.Style.Alignment = MiddleCenter 'ヘッダーの位置調整
                        colDGVCol.DefaultCellStyle.Alignment = MiddleCenter 'ボディの位置調整
                    End If

                Case "SIRTAX"
                    ' SIRTAX mirrors URITAX in width, format and alignment. Only the flag (16),
                    ' the heading (12) and the bound field differ.
                    If gbln有効(16) = True Then
                        colDGVCol = New DataGridViewTextBoxColumn
                        'ボディへのカラム設定
                        colDGVCol.Name = "SIRTAX"
                        colDGVCol.DataPropertyName = "SIRTAX"
                        colDGVCol.SortMode = DataGridViewColumnSortMode.NotSortable
                        colDGVCol.Width = 60
                        colDGVCol.DefaultCellStyle.Format = "0"
                        colDGVCol.HeaderText = gstr帳票ヘッダ項目Data(12)
                        colDGVCol.HeaderCell.Style.Alignment = MiddleCenter 'ヘッダーの位置調整
                        colDGVCol.DefaultCellStyle.Alignment = MiddleCenter 'ボディの位置調整
                    End If
                Case "ITAK"
                    ' ITAK uses flag 17 and heading 13. It is a 40-pixel centered column with
                    ' format "0", so a value of 1 shows "1".
                    If gbln有効(17) = True Then
                        colDGVCol = New DataGridViewTextBoxColumn
                        'ボディへのカラム設定
                        colDGVCol.Name = "ITAK"
                        colDGVCol.DataPropertyName = "ITAK"
                        colDGVCol.SortMode = DataGridViewColumnSortMode.NotSortable
                        colDGVCol.Width = 40
                        colDGVCol.DefaultCellStyle.Format = "0"
                        colDGVCol.HeaderText = gstr帳票ヘッダ項目Data(13)
                        colDGVCol.HeaderCell.Style.Alignment = MiddleCenter 'ヘッダーの位置調整
                        colDGVCol.DefaultCellStyle.Alignment = MiddleCenter 'ボディの位置調整
                    End If
                Case "SETKUB"
                    ' SETKUB uses flag 18 and heading 14. It is 50 pixels wide with format "0" and
                    ' centered cells.
                    If gbln有効(18) = True Then
                        colDGVCol = New DataGridViewTextBoxColumn
                        'ボディへのカラム設定
                        colDGVCol.Name = "SETKUB"
                        colDGVCol.DataPropertyName = "SETKUB"
                        colDGVCol.SortMode = DataGridViewColumnSortMode.NotSortable
                        colDGVCol.Width = 50
                        colDGVCol.DefaultCellStyle.Format = "0"
                        colDGVCol.HeaderText = gstr帳票ヘッダ項目Data(14)
                        colDGVCol.HeaderCell.Style.Alignment = MiddleCenter 'ヘッダーの位置調整
                        colDGVCol.DefaultCellStyle.Alignment = MiddleCenter 'ボディの位置調整
                    End If
                Case "MIX"
                    ' MIX uses flag 22 and heading 15.
                    If gbln有効(22) = True Then
                        colDGVCol = New DataGridViewTextBoxColumn
                        'ボディへのカラム設定
                        colDGVCol.Name = "MIX"
                        colDGVCol.DataPropertyName = "MIX"
                        colDGVCol.SortMode = DataGridViewColumnSortMode.NotSortable
                        colDGVCol.Width = 60
                        ' Format "000" pads on the left to at least three digits, so 7 shows
                        ' "007". A longer value such as 1234 still shows "1234", because required
                        ' zeros never truncate digits.
                        colDGVCol.DefaultCellStyle.Format = "000"
                        colDGVCol.HeaderText = gstr帳票ヘッダ項目Data(15)
                        colDGVCol.HeaderCell.Style.Alignment = MiddleCenter 'ヘッダーの位置調整
                        colDGVCol.DefaultCellStyle.Alignment = MiddleCenter 'ボディの位置調整
                    End If
                Case "TANABAN"
                    ' TANABAN uses flag 23 and heading 16.
                    If gbln有効(23) = True Then
                        colDGVCol = New DataGridViewTextBoxColumn
                        'ボディへのカラム設定
                        colDGVCol.Name = "TANABAN"
                        colDGVCol.DataPropertyName = "TANABAN"
                        colDGVCol.SortMode = DataGridViewColumnSortMode.NotSortable
                        colDGVCol.Width = 60
                        ' Eight required zeros pad short numbers on the left, so 1234 shows
                        ' "00001234".
                        colDGVCol.DefaultCellStyle.Format = "00000000"
                        colDGVCol.HeaderText = gstr帳票ヘッダ項目Data(16)
                        colDGVCol.HeaderCell.Style.Alignment = MiddleCenter 'ヘッダーの位置調整
                        colDGVCol.DefaultCellStyle.Alignment = MiddleCenter 'ボディの位置調整
                    End If
                Case "SYUKYU"
                    ' SYUKYU uses flag 25 and heading 17.
                    If gbln有効(25) = True Then
                        colDGVCol = New DataGridViewTextBoxColumn
                        'ボディへのカラム設定
                        colDGVCol.Name = "SYUKYU"
                        colDGVCol.DataPropertyName = "SYUKYU"
                        colDGVCol.SortMode = DataGridViewColumnSortMode.NotSortable
                        colDGVCol.Width = 40
                        ' Format "00" pads to two digits, so 5 shows "05" and 12 shows "12".
                        colDGVCol.DefaultCellStyle.Format = "00"
                        colDGVCol.HeaderText = gstr帳票ヘッダ項目Data(17)
                        colDGVCol.HeaderCell.Style.Alignment = MiddleCenter 'ヘッダーの位置調整
                        colDGVCol.DefaultCellStyle.Alignment = MiddleCenter 'ボディの位置調整
                    End If
                Case "DOSUU"
                    ' DOSUU uses flag 26 and heading 18. It is right-aligned like the other
                    ' measured quantities.
                    If gbln有効(26) = True Then
                        colDGVCol = New DataGridViewTextBoxColumn
                        'ボディへのカラム設定
                        colDGVCol.Name = "DOSUU"
                        colDGVCol.DataPropertyName = "DOSUU"
                        colDGVCol.SortMode = DataGridViewColumnSortMode.NotSortable
                        colDGVCol.Width = 40
                        ' Format "#0.00" always shows two decimals and at least one integer digit.
                        ' For example, 2.5 shows "2.50", 0.5 shows "0.50" and 3.456 is rounded to
                        ' "3.46".
                        colDGVCol.DefaultCellStyle.Format = "#0.00"
                        colDGVCol.HeaderText = gstr帳票ヘッダ項目Data(18)
                        colDGVCol.HeaderCell.Style.Alignment = MiddleRight 'ヘッダーの位置調整
                        colDGVCol.DefaultCellStyle.Alignment = MiddleRight 'ボディの位置調整
                    End If
                Case "YOURYOU"
                    ' YOURYOU uses flag 27 and heading 19.
                    If gbln有効(27) = True Then
                        colDGVCol = New DataGridViewTextBoxColumn
                        'ボディへのカラム設定
                        colDGVCol.Name = "YOURYOU"
                        colDGVCol.DataPropertyName = "YOURYOU"
                        colDGVCol.SortMode = DataGridViewColumnSortMode.NotSortable
                        colDGVCol.Width = 60
                        ' Format "#,##0.00" adds group separators and two decimals, so 1234.5
                        ' shows "1,234.50". It has no backslash prefix, unlike the amount columns
                        ' that use "\\#,##0.00".
                        colDGVCol.DefaultCellStyle.Format = "#,##0.00"
                        colDGVCol.HeaderText = gstr帳票ヘッダ項目Data(19)
                        colDGVCol.HeaderCell.Style.Alignment = MiddleRight 'ヘッダーの位置調整
                        colDGVCol.DefaultCellStyle.Alignment = MiddleRight 'ボディの位置調整
                    End If
                Case "IRISUU"
                    ' IRISUU uses flag 28 and heading 20, with the same width, format and
                    ' alignment as YOURYOU above.
                    If gbln有効(28) = True Then
                        colDGVCol = New DataGridViewTextBoxColumn
                        'ボディへのカラム設定
                        colDGVCol.Name = "IRISUU"
                        colDGVCol.DataPropertyName = "IRISUU"
                        colDGVCol.SortMode = DataGridViewColumnSortMode.NotSortable
                        colDGVCol.Width = 60
                        colDGVCol.DefaultCellStyle.Format = "#,##0.00"
                        colDGVCol.HeaderText = gstr帳票ヘッダ項目Data(20)
                        colDGVCol.HeaderCell.Style.Alignment = MiddleRight 'ヘッダーの位置調整
                        colDGVCol.DefaultCellStyle.Alignment = MiddleRight 'ボディの位置調整
                    End If
                Case "TANI"
                    ' TANI uses flag 29 and heading 21. Its "#0" format shows 3 as "3".
                    If gbln有効(29) = True Then
                        colDGVCol = New DataGridViewTextBoxColumn
                        'ボディへのカラム設定
                        colDGVCol.Name = "TANI"
                        colDGVCol.DataPropertyName = "TANI"
                        colDGVCol.SortMode = DataGridViewColumnSortMode.NotSortable
                        colDGVCol.Width = 60
                        colDGVCol.DefaultCellStyle.Format = "#0"
                        colDGVCol.HeaderText = gstr帳票ヘッダ項目Data(21)
                        colDGVCol.HeaderCell.Style.Alignment = MiddleRight 'ヘッダーの位置調整
                        colDGVCol.DefaultCellStyle.Alignment = MiddleRight 'ボディの位置調整
                    End If
                Case "TANTO"
                    ' TANTO uses flag 24 and heading 22, which places its flag between MIX's 22
                    ' and SYUKYU's 25, away from its Case position.
                    If gbln有効(24) = True Then
                        colDGVCol = New DataGridViewTextBoxColumn
                        'ボディへのカラム設定
                        colDGVCol.Name = "TANTO"
                        colDGVCol.DataPropertyName = "TANTO"
                        colDGVCol.SortMode = DataGridViewColumnSortMode.NotSortable
                        colDGVCol.Width = 60
                        ' Format "00000" pads to five digits, so 42 shows "00042".
                        colDGVCol.DefaultCellStyle.Format = "00000"
                        colDGVCol.HeaderText = gstr帳票ヘッダ項目Data(22)
                        colDGVCol.HeaderCell.Style.Alignment = MiddleCenter 'ヘッダーの位置調整
                        colDGVCol.DefaultCellStyle.Alignment = MiddleCenter 'ボディの位置調整
                    End If
                Case "REPOT"
                    ' REPOT uses flag 11 and heading 23.
                    If gbln有効(11) = True Then
                        colDGVCol = New DataGridViewTextBoxColumn
                        'ボディへのカラム設定
                        colDGVCol.Name = "REPOT"
                        colDGVCol.DataPropertyName = "REPOT"
                        colDGVCol.SortMode = DataGridViewColumnSortMode.NotSortable
                        colDGVCol.Width = 60
                        ' Format "0000" pads to four digits, so 3 shows "0003".
                        colDGVCol.DefaultCellStyle.Format = "0000"
                        colDGVCol.HeaderText = gstr帳票ヘッダ項目Data(23)
                        colDGVCol.HeaderCell.Style.Alignment = MiddleCenter 'ヘッダーの位置調整
                        colDGVCol.DefaultCellStyle.Alignment = MiddleCenter 'ボディの位置調整
                    End If
                ' SIIRE1, SIIRENM1 and EOSCD1 share flag 32, so the three are shown or hidden
                ' together. The ...2 group shares flag 41 and the ...3 group shares flag 46 in the
                ' same way.
                Case "SIIRE1"
                    ' SIIRE1 uses flag 32 and heading 24. It is the first of three supplier groups
                    ' whose columns have identical widths, formats and alignments. Only the flags
                    ' (32, 41, 46) and the heading numbers differ between groups.
                    If gbln有効(32) = True Then
                        colDGVCol = New DataGridViewTextBoxColumn
                        'ボディへのカラム設定
                        colDGVCol.Name = "SIIRE1"
                        colDGVCol.DataPropertyName = "SIIRE1"
                        colDGVCol.SortMode = DataGridViewColumnSortMode.NotSortable
                        colDGVCol.Width = 60
                        ' Format "000000" pads to six digits, so 12 shows "000012".
                        colDGVCol.DefaultCellStyle.Format = "000000"
                        colDGVCol.HeaderText = gstr帳票ヘッダ項目Data(24)
                        colDGVCol.HeaderCell.Style.Alignment = MiddleCenter 'ヘッダーの位置調整
                        colDGVCol.DefaultCellStyle.Alignment = MiddleCenter 'ボディの位置調整
                    End If
                Case "SIIRENM1"
                    ' SIIRENM1 is read under flag 32, the same flag as SIIRE1, and uses heading
                    ' 25.
                    If gbln有効(32) = True Then
                        colDGVCol = New DataGridViewTextBoxColumn
                        'ボディへのカラム設定
                        colDGVCol.Name = "SIIRENM1"
                        colDGVCol.DataPropertyName = "SIIRENM1"
                        colDGVCol.SortMode = DataGridViewColumnSortMode.NotSortable
                        ' At 120 pixels with no Format, the name appears as stored, left-aligned
                        ' under a centered heading.
                        colDGVCol.Width = 120
                        colDGVCol.HeaderText = gstr帳票ヘッダ項目Data(25)
                        colDGVCol.HeaderCell.Style.Alignment = MiddleCenter 'ヘッダーの位置調整
                        colDGVCol.DefaultCellStyle.Alignment = MiddleLeft 'ボディの位置調整
                    End If
                Case "EOSCD1"
                    ' EOSCD1 is also under flag 32 and uses heading 26.
                    If gbln有効(32) = True Then
                        colDGVCol = New DataGridViewTextBoxColumn
                        'ボディへのカラム設定
                        colDGVCol.Name = "EOSCD1"
                        colDGVCol.DataPropertyName = "EOSCD1"
                        colDGVCol.SortMode = DataGridViewColumnSortMode.NotSortable
                        colDGVCol.Width = 100
                        ' Fourteen required zeros pad the code to 14 digits, so 1234567890123
                        ' shows "01234567890123". Longer values keep all their digits.
                        colDGVCol.DefaultCellStyle.Format = "00000000000000"
                        colDGVCol.HeaderText = gstr帳票ヘッダ項目Data(26)
                        colDGVCol.HeaderCell.Style.Alignment = MiddleCenter 'ヘッダーの位置調整
                        colDGVCol.DefaultCellStyle.Alignment = MiddleCenter 'ボディの位置調整
                    End If
                Case "UKINS1"
                    ' The flag index here is the named constant C_発注_T, not a literal. Which
                    ' gbln有効 entry UKINS1 reads depends on that constant's value. Changing the
                    ' constant moves this column to another flag without touching this line.
                    If gbln有効(C_発注_T) = True Then
                        colDGVCol = New DataGridViewTextBoxColumn
                        'ボディへのカラム設定
                        colDGVCol.Name = "UKINS1"
                        colDGVCol.DataPropertyName = "UKINS1"
                        colDGVCol.SortMode = DataGridViewColumnSortMode.NotSortable
                        colDGVCol.Width = 100
                        colDGVCol.DefaultCellStyle.Format = "\\#,##0.00"
                        colDGVCol.HeaderText = gstr帳票ヘッダ項目Data(27)
                        colDGVCol.HeaderCell.Style.Alignment = MiddleRight 'ヘッダーの位置調整
                        colDGVCol.DefaultCellStyle.Alignment = MiddleRight 'ボディの位置調整
                    End If
                Case "UKIN1"
                    ' UKIN1 is gated by the constant C_売上_T and uses heading 28.
                    If gbln有効(C_売上_T) = True Then
                        colDGVCol = New DataGridViewTextBoxColumn
                        'ボディへのカラム設定
                        colDGVCol.Name = "UKIN1"
                        colDGVCol.DataPropertyName = "UKIN1"
                        colDGVCol.SortMode = DataGridViewColumnSortMode.NotSortable
                        colDGVCol.Width = 100
                        colDGVCol.DefaultCellStyle.Format = "\\#,##0.00"
                        colDGVCol.HeaderText = gstr帳票ヘッダ項目Data(28)
                        colDGVCol.HeaderCell.Style.Alignment = MiddleRight 'ヘッダーの位置調整
                        colDGVCol.DefaultCellStyle.Alignment = MiddleRight 'ボディの位置調整
                    End If
                Case "DKINS1"
                    ' DKINS1 uses the literal 35, between neighbours gated by named constants.
                    ' Literal and constant flag indexes are mixed in this first amount group,
                    ' while groups 2 and 3 use only literals.
                    If gbln有効(35) = True Then
                        colDGVCol = New DataGridViewTextBoxColumn
                        'ボディへのカラム設定
                        colDGVCol.Name = "DKINS1"
                        colDGVCol.DataPropertyName = "DKINS1"
                        colDGVCol.SortMode = DataGridViewColumnSortMode.NotSortable
                        colDGVCol.Width = 100
                        colDGVCol.DefaultCellStyle.Format = "\\#,##0.00"
                        colDGVCol.HeaderText = gstr帳票ヘッダ項目Data(29)
                        colDGVCol.HeaderCell.Style.Alignment = MiddleRight 'ヘッダーの位置調整
                        colDGVCol.DefaultCellStyle.Alignment = MiddleRight 'ボディの位置調整
                    End If
                Case "DKIN1"
                    ' DKIN1 is gated by the constant C_仕入_T and uses heading 30.
                    If gbln有効(C_仕入_T) = True Then
                        colDGVCol = New DataGridViewTextBoxColumn
                        'ボディへのカラム設定
                        colDGVCol.Name = "DKIN1"
                        colDGVCol.DataPropertyName = "DKIN1"
                        colDGVCol.SortMode = DataGridViewColumnSortMode.NotSortable
                        colDGVCol.Width = 100
                        colDGVCol.DefaultCellStyle.Format = "\\#,##0.00"
                        colDGVCol.HeaderText = gstr帳票ヘッダ項目Data(30)
                        colDGVCol.HeaderCell.Style.Alignment = MiddleRight 'ヘッダーの位置調整
                        colDGVCol.DefaultCellStyle.Alignment = MiddleRight 'ボディの位置調整
                    End If
                Case "TUKINS"
                    ' TUKINS uses the literal flag 37 and heading 31.
                    If gbln有効(37) = True Then
                        colDGVCol = New DataGridViewTextBoxColumn
                        'ボディへのカラム設定
                        colDGVCol.Name = "TUKINS"
                        colDGVCol.DataPropertyName = "TUKINS"
                        colDGVCol.SortMode = DataGridViewColumnSortMode.NotSortable
                        colDGVCol.Width = 100
                        colDGVCol.DefaultCellStyle.Format = "\\#,##0.00"
                        colDGVCol.HeaderText = gstr帳票ヘッダ項目Data(31)
                        colDGVCol.HeaderCell.Style.Alignment = MiddleRight 'ヘッダーの位置調整
                        colDGVCol.DefaultCellStyle.Alignment = MiddleRight 'ボディの位置調整
                    End If
                Case "TUKIN"
                    ' TUKIN is gated by the constant C_移動_T and uses heading 32.
                    If gbln有効(C_移動_T) = True Then
                        colDGVCol = New DataGridViewTextBoxColumn
                        'ボディへのカラム設定
                        colDGVCol.Name = "TUKIN"
                        colDGVCol.DataPropertyName = "TUKIN"
                        colDGVCol.SortMode = DataGridViewColumnSortMode.NotSortable
                        colDGVCol.Width = 100
                        colDGVCol.DefaultCellStyle.Format = "\\#,##0.00"
                        colDGVCol.HeaderText = gstr帳票ヘッダ項目Data(32)
                        colDGVCol.HeaderCell.Style.Alignment = MiddleRight 'ヘッダーの位置調整
                        colDGVCol.DefaultCellStyle.Alignment = MiddleRight 'ボディの位置調整
                    End If
                Case "TDKINS"
                    ' TDKINS is gated by the constant C_棚卸_T and uses heading 33.
                    If gbln有効(C_棚卸_T) = True Then
                        colDGVCol = New DataGridViewTextBoxColumn
                        'ボディへのカラム設定
                        colDGVCol.Name = "TDKINS"
                        colDGVCol.DataPropertyName = "TDKINS"
                        colDGVCol.SortMode = DataGridViewColumnSortMode.NotSortable
                        colDGVCol.Width = 100
                        colDGVCol.DefaultCellStyle.Format = "\\#,##0.00"
                        colDGVCol.HeaderText = gstr帳票ヘッダ項目Data(33)
                        colDGVCol.HeaderCell.Style.Alignment = MiddleRight 'ヘッダーの位置調整
                        colDGVCol.DefaultCellStyle.Alignment = MiddleRight 'ボディの位置調整
                    End If
                Case "TDKIN"
                    ' TDKIN uses flag 40 and heading 34. It closes the first amount group.
                    If gbln有効(40) = True Then
                        colDGVCol = New DataGridViewTextBoxColumn
                        'ボディへのカラム設定
                        colDGVCol.Name = "TDKIN"
                        colDGVCol.DataPropertyName = "TDKIN"
                        colDGVCol.SortMode = DataGridViewColumnSortMode.NotSortable
                        colDGVCol.Width = 100
                        colDGVCol.DefaultCellStyle.Format = "\\#,##0.00"
                        colDGVCol.HeaderText = gstr帳票ヘッダ項目Data(34)
                        colDGVCol.HeaderCell.Style.Alignment = MiddleRight 'ヘッダーの位置調整
                        colDGVCol.DefaultCellStyle.Alignment = MiddleRight 'ボディの位置調整
                    End If
                Case "SIIRE2"
                    ' SIIRE2 uses flag 41, which also controls SIIRENM2 and EOSCD2. Their headings
                    ' 35 to 37 match headings 24 to 26 of the first group in role.
                    If gbln有効(41) = True Then
                        colDGVCol = New DataGridViewTextBoxColumn
                        'ボディへのカラム設定
                        colDGVCol.Name = "SIIRE2"
                        colDGVCol.DataPropertyName = "SIIRE2"
                        colDGVCol.SortMode = DataGridViewColumnSortMode.NotSortable
                        colDGVCol.Width = 60
                        colDGVCol.DefaultCellStyle.Format = "000000"
                        colDGVCol.HeaderText = gstr帳票ヘッダ項目Data(35)
                        colDGVCol.HeaderCell.Style.Alignment = MiddleCenter 'ヘッダーの位置調整
                        colDGVCol.DefaultCellStyle.Alignment = MiddleCenter 'ボディの位置調整
                    End If
                Case "SIIRENM2"
                    If gbln有効(41) = True Then
                        colDGVCol = New DataGridViewTextBoxColumn
                        'ボディへのカラム設定
                        colDGVCol.Name = "SIIRENM2"
                        colDGVCol.DataPropertyName = "SIIRENM2"
                        colDGVCol.SortMode = DataGridViewColumnSortMode.NotSortable
                        colDGVCol.Width = 120
                        colDGVCol.HeaderText = gstr帳票ヘッダ項目Data(36)
                        colDGVCol.HeaderCell.Style.Alignment = MiddleCenter 'ヘッダーの位置調整
                        colDGVCol.DefaultCellStyle.Alignment = MiddleLeft 'ボディの位置調整
                    End If
                Case "EOSCD2"
                    If gbln有効(41) = True Then
                        colDGVCol = New DataGridViewTextBoxColumn
                        'ボディへのカラム設定
                        colDGVCol.Name = "EOSCD2"
                        colDGVCol.DataPropertyName = "EOSCD2"
                        colDGVCol.SortMode = DataGridViewColumnSortMode.NotSortable
                        colDGVCol.Width = 100
                        colDGVCol.DefaultCellStyle.Format = "00000000000000"
                        colDGVCol.HeaderText = gstr帳票ヘッダ項目Data(37)
                        colDGVCol.HeaderCell.Style.Alignment = MiddleCenter 'ヘッダーの位置調整
                        colDGVCol.DefaultCellStyle.Alignment = MiddleCenter 'ボディの位置調整
                    End If
                Case "UKINS2"
                    ' UKINS2 uses flag 42. The second group's four amounts use consecutive literal
                    ' flags 42 to 45 and headings 38 to 41.
                    If gbln有効(42) = True Then
                        colDGVCol = New DataGridViewTextBoxColumn
                        'ボディへのカラム設定
                        colDGVCol.Name = "UKINS2"
                        colDGVCol.DataPropertyName = "UKINS2"
                        colDGVCol.SortMode = DataGridViewColumnSortMode.NotSortable
                        colDGVCol.Width = 100
                        colDGVCol.DefaultCellStyle.Format = "\\#,##0.00"
                        colDGVCol.HeaderText = gstr帳票ヘッダ項目Data(38)
                        colDGVCol.HeaderCell.Style.Alignment = MiddleRight 'ヘッダーの位置調整
                        colDGVCol.DefaultCellStyle.Alignment = MiddleRight 'ボディの位置調整
                    End If
                Case "UKIN2"
                    If gbln有効(43) = True Then
                        colDGVCol = New DataGridViewTextBoxColumn
                        'ボディへのカラム設定
                        colDGVCol.Name = "UKIN2"
                        colDGVCol.DataPropertyName = "UKIN2"
                        colDGVCol.SortMode = DataGridViewColumnSortMode.NotSortable
                        colDGVCol.Width = 100
                        colDGVCol.DefaultCellStyle.Format = "\\#,##0.00"
                        colDGVCol.HeaderText = gstr帳票ヘッダ項目Data(39)
                        colDGVCol.HeaderCell.Style.Alignment = MiddleRight 'ヘッダーの位置調整
                        colDGVCol.DefaultCellStyle.Alignment = MiddleRight 'ボディの位置調整
                    End If
                Case "DKINS2"
                    If gbln有効(44) = True Then
                        colDGVCol = New DataGridViewTextBoxColumn
                        'ボディへのカラム設定
                        colDGVCol.Name = "DKINS2"
                        colDGVCol.DataPropertyName = "DKINS2"
                        colDGVCol.SortMode = DataGridViewColumnSortMode.NotSortable
                        colDGVCol.Width = 100
                        colDGVCol.DefaultCellStyle.Format = "\\#,##0.00"
                        colDGVCol.HeaderText = gstr帳票ヘッダ項目Data(40)
                        colDGVCol.HeaderCell.Style.Alignment = MiddleRight 'ヘッダーの位置調整
                        colDGVCol.DefaultCellStyle.Alignment = MiddleRight 'ボディの位置調整
                    End If
                Case "DKIN2"
                    If gbln有効(45) = True Then
                        colDGVCol = New DataGridViewTextBoxColumn
                        'ボディへのカラム設定
                        colDGVCol.Name = "DKIN2"
                        colDGVCol.DataPropertyName = "DKIN2"
                        colDGVCol.SortMode = DataGridViewColumnSortMode.NotSortable
                        colDGVCol.Width = 100
                        colDGVCol.DefaultCellStyle.Format = "\\#,##0.00"
                        colDGVCol.HeaderText = gstr帳票ヘッダ項目Data(41)
                        colDGVCol.HeaderCell.Style.Alignment = MiddleRight 'ヘッダーの位置調整
                        colDGVCol.DefaultCellStyle.Alignment = MiddleRight 'ボディの位置調整
                    End If
                Case "SIIRE3"
                    ' SIIRE3 uses flag 46, shared with SIIRENM3 and EOSCD3, and headings 42 to 44.
                    If gbln有効(46) = True Then
                        colDGVCol = New DataGridViewTextBoxColumn
                        'ボディへのカラム設定
                        colDGVCol.Name = "SIIRE3"
                        colDGVCol.DataPropertyName = "SIIRE3"
                        colDGVCol.SortMode = DataGridViewColumnSortMode.NotSortable
                        colDGVCol.Width = 60
                        colDGVCol.DefaultCellStyle.Format = "000000"
                        colDGVCol.HeaderText = gstr帳票ヘッダ項目Data(42)
                        colDGVCol.HeaderCell.Style.Alignment = MiddleCenter 'ヘッダーの位置調整
                        colDGVCol.DefaultCellStyle.Alignment = MiddleCenter 'ボディの位置調整
                    End If
                Case "SIIRENM3"
                    If gbln有効(46) = True Then
                        colDGVCol = New DataGridViewTextBoxColumn
                        'ボディへのカラム設定
                        colDGVCol.Name = "SIIRENM3"
                        colDGVCol.DataPropertyName = "SIIRENM3"
                        colDGVCol.SortMode = DataGridViewColumnSortMode.NotSortable
                        colDGVCol.Width = 120
                        colDGVCol.HeaderText = gstr帳票ヘッダ項目Data(43)
                        colDGVCol.HeaderCell.Style.Alignment = MiddleCenter 'ヘッダーの位置調整
                        colDGVCol.DefaultCellStyle.Alignment = MiddleLeft 'ボディの位置調整
                    End If
                Case "EOSCD3"
                    If gbln有効(46) = True Then
                        colDGVCol = New DataGridViewTextBoxColumn
                        'ボディへのカラム設定
                        colDGVCol.Name = "EOSCD3"
                        colDGVCol.DataPropertyName = "EOSCD3"
                        colDGVCol.SortMode = DataGridViewColumnSortMode.NotSortable
                        colDGVCol.Width = 100
                        colDGVCol.DefaultCellStyle.Format = "00000000000000"
                        colDGVCol.HeaderText = gstr帳票ヘッダ項目Data(44)
                        colDGVCol.HeaderCell.Style.Alignment = MiddleCenter 'ヘッダーの位置調整
                        colDGVCol.DefaultCellStyle.Alignment = MiddleCenter 'ボディの位置調整
                    End If
                Case "UKINS3"
                    ' The third group's amounts UKINS3, UKIN3, DKINS3 and DKIN3 use consecutive
                    ' flags 47 to 50 and headings 45 to 48.
                    If gbln有効(47) = True Then
                        colDGVCol = New DataGridViewTextBoxColumn
                        'ボディへのカラム設定
                        colDGVCol.Name = "UKINS3"
                        colDGVCol.DataPropertyName = "UKINS3"
                        colDGVCol.SortMode = DataGridViewColumnSortMode.NotSortable
                        colDGVCol.Width = 100
                        colDGVCol.DefaultCellStyle.Format = "\\#,##0.00"
                        colDGVCol.HeaderText = gstr帳票ヘッダ項目Data(45)
                        colDGVCol.HeaderCell.Style.Alignment = MiddleRight 'ヘッダーの位置調整
                        colDGVCol.DefaultCellStyle.Alignment = MiddleRight 'ボディの位置調整
                    End If
                Case "UKIN3"
                    If gbln有効(48) = True Then
                        colDGVCol = New DataGridViewTextBoxColumn
                        'ボディへのカラム設定
                        colDGVCol.Name = "UKIN3"
                        colDGVCol.DataPropertyName = "UKIN3"
                        colDGVCol.SortMode = DataGridViewColumnSortMode.NotSortable
                        colDGVCol.Width = 100
                        colDGVCol.DefaultCellStyle.Format = "\\#,##0.00"
                        colDGVCol.HeaderText = gstr帳票ヘッダ項目Data(46)
                        colDGVCol.HeaderCell.Style.Alignment = MiddleRight 'ヘッダーの位置調整
                        colDGVCol.DefaultCellStyle.Alignment = MiddleRight 'ボディの位置調整
                    End If
                Case "DKINS3"
                    If gbln有効(49) = True Then
                        colDGVCol = New DataGridViewTextBoxColumn
                        'ボディへのカラム設定
                        colDGVCol.Name = "DKINS3"
                        colDGVCol.DataPropertyName = "DKINS3"
                        colDGVCol.SortMode = DataGridViewColumnSortMode.NotSortable
                        colDGVCol.Width = 100
                        colDGVCol.DefaultCellStyle.Format = "\\#,##0.00"
                        colDGVCol.HeaderText = gstr帳票ヘッダ項目Data(47)
                        colDGVCol.HeaderCell.Style.Alignment = MiddleRight 'ヘッダーの位置調整
                        colDGVCol.DefaultCellStyle.Alignment = MiddleRight 'ボディの位置調整
                    End If
                Case "DKIN3"
                    If gbln有効(50) = True Then
                        colDGVCol = New DataGridViewTextBoxColumn
                        'ボディへのカラム設定
                        colDGVCol.Name = "DKIN3"
                        colDGVCol.DataPropertyName = "DKIN3"
                        colDGVCol.SortMode = DataGridViewColumnSortMode.NotSortable
                        colDGVCol.Width = 100
                        colDGVCol.DefaultCellStyle.Format = "\\#,##0.00"
                        colDGVCol.HeaderText = gstr帳票ヘッダ項目Data(48)
                        colDGVCol.HeaderCell.Style.Alignment = MiddleRight 'ヘッダーの位置調整
                        colDGVCol.DefaultCellStyle.Alignment = MiddleRight 'ボディの位置調整
                    End If
                ' HINBAN, COLOR, SSIZE, OPEN1, KINKYU, MENKUBN and the name columns set no Format,
                ' so their values display exactly as stored.
                Case "HINBAN"
                    ' HINBAN uses flag 12 and heading 49. Its flag sits beside REPOT's 11, far
                    ' from its heading, because headings follow Case order and flags do not.
                    If gbln有効(12) = True Then
                        colDGVCol = New DataGridViewTextBoxColumn
                        'ボディへのカラム設定
                        colDGVCol.Name = "HINBAN"
                        colDGVCol.DataPropertyName = "HINBAN"
                        colDGVCol.SortMode = DataGridViewColumnSortMode.NotSortable
                        colDGVCol.Width = 100
                        colDGVCol.HeaderText = gstr帳票ヘッダ項目Data(49)
                        colDGVCol.HeaderCell.Style.Alignment = MiddleCenter 'ヘッダーの位置調整
                        colDGVCol.DefaultCellStyle.Alignment = MiddleCenter 'ボディの位置調整
                    End If
                Case "COLOR"
                    ' COLOR uses flag 13 and heading 50.
                    If gbln有効(13) = True Then
                        colDGVCol = New DataGridViewTextBoxColumn
                        'ボディへのカラム設定
                        colDGVCol.Name = "COLOR"
                        colDGVCol.DataPropertyName = "COLOR"
                        colDGVCol.SortMode = DataGridViewColumnSortMode.NotSortable
                        colDGVCol.Width = 100
                        colDGVCol.HeaderText = gstr帳票ヘッダ項目Data(50)
                        colDGVCol.HeaderCell.Style.Alignment = MiddleCenter 'ヘッダーの位置調整
                        colDGVCol.DefaultCellStyle.Alignment = MiddleCenter 'ボディの位置調整
                    End If
                Case "SSIZE"
                    ' SSIZE uses flag 14 and heading 51.
                    If gbln有効(14) = True Then
                        colDGVCol = New DataGridViewTextBoxColumn
                        'ボディへのカラム設定
                        colDGVCol.Name = "SSIZE"
                        colDGVCol.DataPropertyName = "SSIZE"
                        colDGVCol.SortMode = DataGridViewColumnSortMode.NotSortable
                        colDGVCol.Width = 60
                        colDGVCol.HeaderText = gstr帳票ヘッダ項目Data(51)
                        colDGVCol.HeaderCell.Style.Alignment = MiddleCenter 'ヘッダーの位置調整
                        colDGVCol.DefaultCellStyle.Alignment = MiddleCenter 'ボディの位置調整
                    End If
                Case "COLONO"
                    ' COLONO uses flag 57 and heading 52.
                    If gbln有効(57) = True Then
                        colDGVCol = New DataGridViewTextBoxColumn
                        'ボディへのカラム設定
                        colDGVCol.Name = "COLONO"
                        colDGVCol.DataPropertyName = "COLONO"
                        colDGVCol.SortMode = DataGridViewColumnSortMode.NotSortable
                        colDGVCol.Width = 60
                        ' Format "0000" pads to four digits, so 5 shows "0005".
                        colDGVCol.DefaultCellStyle.Format = "0000"
                        colDGVCol.HeaderText = gstr帳票ヘッダ項目Data(52)
                        colDGVCol.HeaderCell.Style.Alignment = MiddleCenter 'ヘッダーの位置調整
                        colDGVCol.DefaultCellStyle.Alignment = MiddleCenter 'ボディの位置調整
                    End If
                Case "SIZENO"
                    ' SIZENO uses flag 58 and heading 53, with the same "0000" padding as COLONO.
                    If gbln有効(58) = True Then
                        colDGVCol = New DataGridViewTextBoxColumn
                        'ボディへのカラム設定
                        colDGVCol.Name = "SIZENO"
                        colDGVCol.DataPropertyName = "SIZENO"
                        colDGVCol.SortMode = DataGridViewColumnSortMode.NotSortable
                        colDGVCol.Width = 65
                        colDGVCol.DefaultCellStyle.Format = "0000"
                        colDGVCol.HeaderText = gstr帳票ヘッダ項目Data(53)
                        colDGVCol.HeaderCell.Style.Alignment = MiddleCenter 'ヘッダーの位置調整
                        colDGVCol.DefaultCellStyle.Alignment = MiddleCenter 'ボディの位置調整
                    End If
                Case "KISETU"
                    ' KISETU uses flag 59 and heading 54. Its "00" format shows 3 as "03".
                    If gbln有効(59) = True Then
                        colDGVCol = New DataGridViewTextBoxColumn
                        'ボディへのカラム設定
                        colDGVCol.Name = "KSETU"
                        colDGVCol.DataPropertyName = "KISETU"
                        colDGVCol.SortMode = DataGridViewColumnSortMode.NotSortable
                        colDGVCol.Width = 60
                        colDGVCol.DefaultCellStyle.Format = "00"
                        colDGVCol.HeaderText = gstr帳票ヘッダ項目Data(54)
                        colDGVCol.HeaderCell.Style.Alignment = MiddleCenter 'ヘッダーの位置調整
                        colDGVCol.DefaultCellStyle.Alignment = MiddleCenter 'ボディの位置調整
                    End If
                Case "GENKA"
                    ' GENKA uses flag 60 and heading 55.
                    If gbln有効(60) = True Then
                        colDGVCol = New DataGridViewTextBoxColumn
                        'ボディへのカラム設定
                        colDGVCol.Name = "GENKA"
                        colDGVCol.DataPropertyName = "GENKA"
                        colDGVCol.SortMode = DataGridViewColumnSortMode.NotSortable
                        colDGVCol.Width = 100
                        ' This is the currency format without decimals. A literal backslash is
                        ' followed by a grouped whole number, so 1234.6 shows "\1,235".
                        colDGVCol.DefaultCellStyle.Format = "\\#,##0"
                        colDGVCol.HeaderText = gstr帳票ヘッダ項目Data(55)
                        colDGVCol.HeaderCell.Style.Alignment = MiddleRight 'ヘッダーの位置調整
                        colDGVCol.DefaultCellStyle.Alignment = MiddleRight 'ボディの位置調整
                    End If
                Case "PRES"
                    ' PRES uses flag 61 and heading 56, with the same whole-number currency format
                    ' as GENKA.
                    If gbln有効(61) = True Then
                        colDGVCol = New DataGridViewTextBoxColumn
                        'ボディへのカラム設定
                        colDGVCol.Name = "PRES"
                        colDGVCol.DataPropertyName = "PRES"
                        colDGVCol.SortMode = DataGridViewColumnSortMode.NotSortable
                        colDGVCol.Width = 100
                        colDGVCol.DefaultCellStyle.Format = "\\#,##0"
                        colDGVCol.HeaderText = gstr帳票ヘッダ項目Data(56)
                        colDGVCol.HeaderCell.Style.Alignment = MiddleRight 'ヘッダーの位置調整
                        colDGVCol.DefaultCellStyle.Alignment = MiddleRight 'ボディの位置調整
                    End If
                Case "NKUBN1"
                    ' NKUBN1 uses flag 19 and heading 57. It has format "0" like URITAX but is
                    ' right-aligned, where URITAX is centered.
                    If gbln有効(19) = True Then
                        colDGVCol = New DataGridViewTextBoxColumn
                        'ボディへのカラム設定
                        colDGVCol.Name = "NKUBN1"
                        colDGVCol.DataPropertyName = "NKUBN1"
                        colDGVCol.SortMode = DataGridViewColumnSortMode.NotSortable
                        colDGVCol.Width = 60
                        colDGVCol.DefaultCellStyle.Format = "0"
                        colDGVCol.HeaderText = gstr帳票ヘッダ項目Data(57)
                        colDGVCol.HeaderCell.Style.Alignment = MiddleRight 'ヘッダーの位置調整
                        colDGVCol.DefaultCellStyle.Alignment = MiddleRight 'ボディの位置調整
                    End If
                Case "NKUBN2"
                    ' NKUBN2 uses flag 20 and heading 58, matching NKUBN1 in every other setting.
                    If gbln有効(20) = True Then
                        colDGVCol = New DataGridViewTextBoxColumn
                        'ボディへのカラム設定
                        colDGVCol.Name = "NKUBN2"
                        colDGVCol.DataPropertyName = "NKUBN2"
                        colDGVCol.SortMode = DataGridViewColumnSortMode.NotSortable
                        colDGVCol.Width = 60
                        colDGVCol.DefaultCellStyle.Format = "0"
                        colDGVCol.HeaderText = gstr帳票ヘッダ項目Data(58)
                        colDGVCol.HeaderCell.Style.Alignment = MiddleRight 'ヘッダーの位置調整
                        colDGVCol.DefaultCellStyle.Alignment = MiddleRight 'ボディの位置調整
                    End If
                Case "PBAISU"
                    ' PBAISU uses flag 21 and heading 59. Its "#0" format shows 12 as "12".
                    If gbln有効(21) = True Then
                        colDGVCol = New DataGridViewTextBoxColumn
                        'ボディへのカラム設定
                        colDGVCol.Name = "PBAISU"
                        colDGVCol.DataPropertyName = "PBAISU"
                        colDGVCol.SortMode = DataGridViewColumnSortMode.NotSortable
                        colDGVCol.Width = 70
                        colDGVCol.DefaultCellStyle.Format = "#0"
                        colDGVCol.HeaderText = gstr帳票ヘッダ項目Data(59)
                        colDGVCol.HeaderCell.Style.Alignment = MiddleRight 'ヘッダーの位置調整
                        colDGVCol.DefaultCellStyle.Alignment = MiddleRight 'ボディの位置調整
                    End If
                Case "KIKAKCD1"
                    ' For KIKAKCD1 to KIKAKCD6, the flags 62 to 67 and headings 60 to 65 step
                    ' together, so each code's flag is its heading number plus 2.
                    If gbln有効(62) = True Then
                        colDGVCol = New DataGridViewTextBoxColumn
                        'ボディへのカラム設定
                        colDGVCol.Name = "KIKAKCD1"
                        colDGVCol.DataPropertyName = "KIKAKCD1"
                        colDGVCol.SortMode = DataGridViewColumnSortMode.NotSortable
                        colDGVCol.Width = 60
                        ' Format "000" pads to three digits, so 5 shows "005".
                        colDGVCol.DefaultCellStyle.Format = "000"
                        colDGVCol.HeaderText = gstr帳票ヘッダ項目Data(60)
                        colDGVCol.HeaderCell.Style.Alignment = MiddleCenter 'ヘッダーの位置調整
                        colDGVCol.DefaultCellStyle.Alignment = MiddleCenter 'ボディの位置調整
                    End If
                Case "KIKAKCD2"
                    If gbln有効(63) = True Then
                        colDGVCol = New DataGridViewTextBoxColumn
                        'ボディへのカラム設定
                        colDGVCol.Name = "KIKAKCD2"
                        colDGVCol.DataPropertyName = "KIKAKCD2"
                        colDGVCol.SortMode = DataGridViewColumnSortMode.NotSortable
                        colDGVCol.Width = 60
                        colDGVCol.DefaultCellStyle.Format = "000"
                        colDGVCol.HeaderText = gstr帳票ヘッダ項目Data(61)
                        colDGVCol.HeaderCell.Style.Alignment = MiddleCenter 'ヘッダーの位置調整
                        colDGVCol.DefaultCellStyle.Alignment = MiddleCenter 'ボディの位置調整
                    End If
                Case "KIKAKCD3"
                    If gbln有効(64) = True Then
                        colDGVCol = New DataGridViewTextBoxColumn
                        'ボディへのカラム設定
                        colDGVCol.Name = "KIKAKCD3"
                        colDGVCol.DataPropertyName = "KIKAKCD3"
                        colDGVCol.SortMode = DataGridViewColumnSortMode.NotSortable
                        colDGVCol.Width = 60
                        colDGVCol.DefaultCellStyle.Format = "000"
                        colDGVCol.HeaderText = gstr帳票ヘッダ項目Data(62)
                        colDGVCol.HeaderCell.Style.Alignment = MiddleCenter 'ヘッダーの位置調整
                        colDGVCol.DefaultCellStyle.Alignment = MiddleCenter 'ボディの位置調整
                    End If
                Case "KIKAKCD4"
                    If gbln有効(65) = True Then
                        colDGVCol = New DataGridViewTextBoxColumn
                        'ボディへのカラム設定
                        colDGVCol.Name = "KIKAKCD4"
                        colDGVCol.DataPropertyName = "KIKAKCD4"
                        colDGVCol.SortMode = DataGridViewColumnSortMode.NotSortable
                        colDGVCol.Width = 60
                        colDGVCol.DefaultCellStyle.Format = "000"
                        colDGVCol.HeaderText = gstr帳票ヘッダ項目Data(63)
                        colDGVCol.HeaderCell.Style.Alignment = MiddleCenter 'ヘッダーの位置調整
                        colDGVCol.DefaultCellStyle.Alignment = MiddleCenter 'ボディの位置調整
                    End If
                Case "KIKAKCD5"
                    If gbln有効(66) = True Then
                        colDGVCol = New DataGridViewTextBoxColumn
                        'ボディへのカラム設定
                        colDGVCol.Name = "KIKAKCD5"
                        colDGVCol.DataPropertyName = "KIKAKCD5"
                        colDGVCol.SortMode = DataGridViewColumnSortMode.NotSortable
                        colDGVCol.Width = 60
                        colDGVCol.DefaultCellStyle.Format = "000"
                        colDGVCol.HeaderText = gstr帳票ヘッダ項目Data(64)
                        colDGVCol.HeaderCell.Style.Alignment = MiddleCenter 'ヘッダーの位置調整
                        colDGVCol.DefaultCellStyle.Alignment = MiddleCenter 'ボディの位置調整
                    End If
                Case "KIKAKCD6"
                    If gbln有効(67) = True Then
                        colDGVCol = New DataGridViewTextBoxColumn
                        'ボディへのカラム設定
                        colDGVCol.Name = "KIKAKCD6"
                        colDGVCol.DataPropertyName = "KIKAKCD6"
                        colDGVCol.SortMode = DataGridViewColumnSortMode.NotSortable
                        colDGVCol.Width = 60
                        colDGVCol.DefaultCellStyle.Format = "000"
                        colDGVCol.HeaderText = gstr帳票ヘッダ項目Data(65)
                        colDGVCol.HeaderCell.Style.Alignment = MiddleCenter 'ヘッダーの位置調整
                        colDGVCol.DefaultCellStyle.Alignment = MiddleCenter 'ボディの位置調整
                    End If
                Case "KUKIN1"
                    ' KUKIN1 to KUKIN3 use flags 51 to 53 and headings 66 to 68, with the
                    ' two-decimal currency format.
                    If gbln有効(51) = True Then
                        colDGVCol = New DataGridViewTextBoxColumn
                        'ボディへのカラム設定
                        colDGVCol.Name = "KUKIN1"
                        colDGVCol.DataPropertyName = "KUKIN1"
                        colDGVCol.SortMode = DataGridViewColumnSortMode.NotSortable
                        colDGVCol.Width = 100
                        colDGVCol.DefaultCellStyle.Format = "\\#,##0.00"
                        colDGVCol.HeaderText = gstr帳票ヘッダ項目Data(66)
                        colDGVCol.HeaderCell.Style.Alignment = MiddleRight 'ヘッダーの位置調整
                        colDGVCol.DefaultCellStyle.Alignment = MiddleRight 'ボディの位置調整
                    End If
                Case "KUKIN2"
                    If gbln有効(52) = True Then
                        colDGVCol = New DataGridViewTextBoxColumn
                        'ボディへのカラム設定
                        colDGVCol.Name = "KUKIN2"
                        colDGVCol.DataPropertyName = "KUKIN2"
                        colDGVCol.SortMode = DataGridViewColumnSortMode.NotSortable
                        colDGVCol.Width = 100
                        colDGVCol.DefaultCellStyle.Format = "\\#,##0.00"
                        colDGVCol.HeaderText = gstr帳票ヘッダ項目Data(67)
                        colDGVCol.HeaderCell.Style.Alignment = MiddleRight 'ヘッダーの位置調整
                        colDGVCol.DefaultCellStyle.Alignment = MiddleRight 'ボディの位置調整
                    End If
                Case "KUKIN3"
                    If gbln有効(53) = True Then
                        colDGVCol = New DataGridViewTextBoxColumn
                        'ボディへのカラム設定
                        colDGVCol.Name = "KUKIN3"
                        colDGVCol.DataPropertyName = "KUKIN3"
                        colDGVCol.SortMode = DataGridViewColumnSortMode.NotSortable
                        colDGVCol.Width = 100
                        colDGVCol.DefaultCellStyle.Format = "\\#,##0.00"
                        colDGVCol.HeaderText = gstr帳票ヘッダ項目Data(68)
                        colDGVCol.HeaderCell.Style.Alignment = MiddleRight 'ヘッダーの位置調整
                        colDGVCol.DefaultCellStyle.Alignment = MiddleRight 'ボディの位置調整
                    End If
                ' HINKUBN1 and HINKUBN2 share flag 69 and appear or disappear together.
                Case "HINKUBN1"
                    If gbln有効(69) = True Then
                        colDGVCol = New DataGridViewTextBoxColumn
                        'ボディへのカラム設定
                        colDGVCol.Name = "HINKUBN1"
                        colDGVCol.DataPropertyName = "HINKUBN1"
                        colDGVCol.SortMode = DataGridViewColumnSortMode.NotSortable
                        colDGVCol.Width = 70
                        ' Format "000" pads the class number to three digits, so 9 shows "009".
                        colDGVCol.DefaultCellStyle.Format = "000"
                        colDGVCol.HeaderText = gstr帳票ヘッダ項目Data(69)
                        colDGVCol.HeaderCell.Style.Alignment = MiddleCenter 'ヘッダーの位置調整
                        colDGVCol.DefaultCellStyle.Alignment = MiddleCenter 'ボディの位置調整
                    End If
                Case "HINKUBN2"
                    If gbln有効(69) = True Then
                        colDGVCol = New DataGridViewTextBoxColumn
                        'ボディへのカラム設定
                        colDGVCol.Name = "HINKUBN2"
                        colDGVCol.DataPropertyName = "HINKUBN2"
                        colDGVCol.SortMode = DataGridViewColumnSortMode.NotSortable
                        colDGVCol.Width = 70
                        colDGVCol.DefaultCellStyle.Format = "000"
                        colDGVCol.HeaderText = gstr帳票ヘッダ項目Data(70)
                        colDGVCol.HeaderCell.Style.Alignment = MiddleCenter 'ヘッダーの位置調整
                        colDGVCol.DefaultCellStyle.Alignment = MiddleCenter 'ボディの位置調整
                    End If
                Case "UDATE"
                    ' UDATE, SSDATE and ESDATE use flags 54, 55 and 56 and headings 71, 72 and 73.
                    If gbln有効(54) = True Then
                        colDGVCol = New DataGridViewTextBoxColumn
                        'ボディへのカラム設定
                        colDGVCol.Name = "UDATE"
                        colDGVCol.DataPropertyName = "UDATE"
                        colDGVCol.SortMode = DataGridViewColumnSortMode.NotSortable
                        colDGVCol.Width = 80
                        ' For a numeric value, the slashes are copied as literal text and the
                        ' digits fill the zeros from the right. For example, 12345678 shows
                        ' "1234/56/78" and 1234567 shows "0123/45/67". A value held as text is
                        ' shown unchanged.
                        colDGVCol.DefaultCellStyle.Format = "0000/00/00"
                        colDGVCol.HeaderText = gstr帳票ヘッダ項目Data(71)
                        colDGVCol.HeaderCell.Style.Alignment = MiddleCenter 'ヘッダーの位置調整
                        colDGVCol.DefaultCellStyle.Alignment = MiddleCenter 'ボディの位置調整
                    End If
                Case "SSDATE"
                    If gbln有効(55) = True Then
                        colDGVCol = New DataGridViewTextBoxColumn
                        'ボディへのカラム設定
                        colDGVCol.Name = "SSDATE"
                        colDGVCol.DataPropertyName = "SSDATE"
                        colDGVCol.SortMode = DataGridViewColumnSortMode.NotSortable
                        colDGVCol.Width = 80
                        colDGVCol.DefaultCellStyle.Format = "0000/00/00"
                        colDGVCol.HeaderText = gstr帳票ヘッダ項目Data(72)
                        colDGVCol.HeaderCell.Style.Alignment = MiddleCenter 'ヘッダーの位置調整
                        colDGVCol.DefaultCellStyle.Alignment = MiddleCenter 'ボディの位置調整
                    End If
                Case "ESDATE"
                    If gbln有効(56) = True Then
                        colDGVCol = New DataGridViewTextBoxColumn
                        'ボディへのカラム設定
                        colDGVCol.Name = "ESDATE"
                        colDGVCol.DataPropertyName = "ESDATE"
                        colDGVCol.SortMode = DataGridViewColumnSortMode.NotSortable
                        colDGVCol.Width = 80
                        colDGVCol.DefaultCellStyle.Format = "0000/00/00"
                        colDGVCol.HeaderText = gstr帳票ヘッダ項目Data(73)
                        colDGVCol.HeaderCell.Style.Alignment = MiddleCenter 'ヘッダーの位置調整
                        colDGVCol.DefaultCellStyle.Alignment = MiddleCenter 'ボディの位置調整
                    End If
                Case "OPEN1"
                    ' OPEN1 uses flag 73 and heading 74, while ESDATE just above uses heading 73.
                    ' This is another place where one number means different things in the two
                    ' arrays.
                    If gbln有効(73) = True Then
                        colDGVCol = New DataGridViewTextBoxColumn
                        'ボディへのカラム設定
                        colDGVCol.Name = "OPEN1"
                        colDGVCol.DataPropertyName = "OPEN1"
                        colDGVCol.SortMode = DataGridViewColumnSortMode.NotSortable
                        colDGVCol.Width = 80
                        colDGVCol.HeaderText = gstr帳票ヘッダ項目Data(74)
                        colDGVCol.HeaderCell.Style.Alignment = MiddleCenter 'ヘッダーの位置調整
                        colDGVCol.DefaultCellStyle.Alignment = MiddleCenter 'ボディの位置調整
                    End If
                Case "KINKYU"
                    ' KINKYU uses flag 74 and heading 75. It has no Format, so its value shows as
                    ' stored.
                    If gbln有効(74) = True Then
                        colDGVCol = New DataGridViewTextBoxColumn
                        'ボディへのカラム設定
                        colDGVCol.Name = "KINKYU"
                        colDGVCol.DataPropertyName = "KINKYU"
                        colDGVCol.SortMode = DataGridViewColumnSortMode.NotSortable
                        colDGVCol.Width = 80
                        colDGVCol.HeaderText = gstr帳票ヘッダ項目Data(75)
                        colDGVCol.HeaderCell.Style.Alignment = MiddleCenter 'ヘッダーの位置調整
                        colDGVCol.DefaultCellStyle.Alignment = MiddleCenter 'ボディの位置調整
                    End If
                Case "MENKUBN"
                    ' MENKUBN needs both gintTaxFree = 1 and its own flag; with either off, it is
                    ' left out of the grid.
                    If gintTaxFree = C_免税 Then
                        ' Flag 108 is the highest index this method reads from gbln有効. It is read
                        ' only when gintTaxFree equals C_免税.
                        If gbln有効(108) = True Then
                            colDGVCol = New DataGridViewTextBoxColumn
                            'ボディへのカラム設定
                            colDGVCol.Name = "MENKUBN"
                            colDGVCol.DataPropertyName = "MENKUBN"
                            colDGVCol.SortMode = DataGridViewColumnSortMode.NotSortable
                            colDGVCol.Width = 80
                            colDGVCol.HeaderText = gstr帳票ヘッダ項目Data(76)
                            colDGVCol.HeaderCell.Style.Alignment = MiddleCenter 'ヘッダーの位置調整
                            colDGVCol.DefaultCellStyle.Alignment = MiddleCenter 'ボディの位置調整
                        End If
                    End If
            End Select
            ' Every branch is inserted here and nowhere else. colDGVCol is Nothing at this point
            ' when the field has no Case or its flag is off, so nothing is added for that field.
            ' Resetting it to Nothing after the insert stops a column from carrying into the next
            ' field's pass. Without the reset, a disabled field would try to insert the same
            ' column object a second time, and the grid rejects a column it already holds.
            If Not colDGVCol Is Nothing Then
                ' Insert at L_ipos, not Add. Because the grid was emptied and only this method
                ' inserts, L_ipos equals the current column count here, so the new column lands at
                ' the right end, in table order.
                dgvBody.Columns.Insert(L_ipos, colDGVCol)
                colDGVCol = Nothing
                ' L_ipos always equals the number of columns inserted so far, so the grid follows
                ' gDBTable's column order.
                L_ipos = L_ipos + 1
            End If
        Next

        ' Set only after every column has been inserted. If building a column throws, the flag
        ' keeps its previous value.
        mblnDataGridSet = True

    End Sub

End Class
