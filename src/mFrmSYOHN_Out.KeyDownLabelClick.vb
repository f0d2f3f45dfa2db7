Imports FrmMASTER_GET.FRM_MASGET
Imports clsCommDB
Imports System.Data.OracleClient
Imports ActiveReports
Imports cntFkeyPanel86

Partial Public Class mFrmSYOHN_Out
    Inherits System.Windows.Forms.Form
#Region "条件Onlyテキストの条件"
    '------------------------------------------------------------------------------------
    '   条件Onlyテキストの条件
    '------------------------------------------------------------------------------------
    Private Sub txt05分類From_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt05分類From.KeyDown
        ' When this item's copy flag is 1, pressing Enter or Tab in a From box copies its value
        ' into the matching To box, so the range covers a single value. Every From handler below
        ' follows this pattern, and its gudt項目Data index is the item number in the control name.
        If (gudt項目Data(C_分類).mintCopyFlag = 1) Then
            ' The key test uses Or rather than OrElse, so both comparisons are always evaluated.
            ' Either Enter or Tab qualifies, and every other key leaves the To box untouched.
            If (e.KeyCode = Keys.Return Or e.KeyCode = Keys.Tab) Then
                ' An empty box is skipped before conversion because CInt of an empty string raises
                ' an exception. Any other text must parse as a whole number.
                If (txt05分類From.Text <> "") Then
                    ' A From value of zero is not copied, so entering 0 leaves the existing To
                    ' value unchanged.
                    If CInt(txt05分類From.Text) <> 0 Then
                        ' The text is copied as typed, not as the converted number. A From value
                        ' of "007" passes the zero test as 7, and the To box receives "007" with
                        ' its leading zeros. Any value already in the To box is overwritten
                        ' without comparison, even a larger one.
                        txt05分類To.Text = txt05分類From.Text
                    End If
                End If
            End If
        End If

    End Sub
    ''' <summary>
    ''' Item 06 repeats the item 05 pattern exactly: copy flag, Enter or Tab, non-empty text, then a
    ''' nonzero CInt value before the To box is set.
    ''' </summary>
    Private Sub txt06部門From_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt06部門From.KeyDown
        If (gudt項目Data(C_部門).mintCopyFlag = 1) Then
            If (e.KeyCode = Keys.Return Or e.KeyCode = Keys.Tab) Then
                If (txt06部門From.Text <> "") Then
                    If CInt(txt06部門From.Text) <> 0 Then
                        txt06部門To.Text = txt06部門From.Text
                    End If
                End If
            End If
        End If

    End Sub
    ''' <summary>
    ''' Item 07 follows the same CInt-based copy, keyed on the C_仕入 entry of gudt項目Data.
    ''' </summary>
    Private Sub txt07仕入From_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt07仕入From.KeyDown
        If (gudt項目Data(C_仕入).mintCopyFlag = 1) Then
            If (e.KeyCode = Keys.Return Or e.KeyCode = Keys.Tab) Then
                If (txt07仕入From.Text <> "") Then
                    If CInt(txt07仕入From.Text) <> 0 Then
                        txt07仕入To.Text = txt07仕入From.Text
                    End If
                End If
            End If
        End If

    End Sub
    ''' <summary>
    ''' The flag is read on every key press, so changing gudt項目Data(C_メーカー).mintCopyFlag at run time
    ''' takes effect on the next Enter or Tab in this box.
    ''' </summary>
    Private Sub txt08メーカーFrom_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt08メーカーFrom.KeyDown
        If (gudt項目Data(C_メーカー).mintCopyFlag = 1) Then
            If (e.KeyCode = Keys.Return Or e.KeyCode = Keys.Tab) Then
                If (txt08メーカーFrom.Text <> "") Then
                    If CInt(txt08メーカーFrom.Text) <> 0 Then
                        txt08メーカーTo.Text = txt08メーカーFrom.Text
                    End If
                End If
            End If
        End If

    End Sub
    ''' <summary>
    ''' Item 09 copies under the same rules as item 05, with the C_クラス entry deciding whether the
    ''' copy is on.
    ''' </summary>
    Private Sub txt09クラスFrom_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt09クラスFrom.KeyDown
        If (gudt項目Data(C_クラス).mintCopyFlag = 1) Then
            If (e.KeyCode = Keys.Return Or e.KeyCode = Keys.Tab) Then
                If (txt09クラスFrom.Text <> "") Then
                    If CInt(txt09クラスFrom.Text) <> 0 Then
                        txt09クラスTo.Text = txt09クラスFrom.Text
                    End If
                End If
            End If
        End If

    End Sub
    ''' <summary>
    ''' Item 10 converts with CLng instead of CInt, so a value above 2147483647, such as the
    ''' ten-digit 3000000000, still passes the zero test. CInt would overflow on that value before
    ''' the comparison.
    ''' </summary>
    Private Sub txt10商品From_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt10商品From.KeyDown
        If (gudt項目Data(C_商品).mintCopyFlag = 1) Then
            If (e.KeyCode = Keys.Return Or e.KeyCode = Keys.Tab) Then
                If (txt10商品From.Text <> "") Then
                    If CLng(txt10商品From.Text) <> 0 Then
                        txt10商品To.Text = txt10商品From.Text
                    End If
                End If
            End If
        End If

    End Sub
    ''' <summary>
    ''' Items 11 through 13 also use CLng, so they accept the same wider Long range as item 10.
    ''' </summary>
    Private Sub txt11担当From_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt11担当From.KeyDown
        If (gudt項目Data(C_担当).mintCopyFlag = 1) Then
            If (e.KeyCode = Keys.Return Or e.KeyCode = Keys.Tab) Then
                If (txt11担当From.Text <> "") Then
                    If CLng(txt11担当From.Text) <> 0 Then
                        txt11担当To.Text = txt11担当From.Text
                    End If
                End If
            End If
        End If

    End Sub
    Private Sub txt12顧客From_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt12顧客From.KeyDown
        If (gudt項目Data(C_顧客).mintCopyFlag = 1) Then
            If (e.KeyCode = Keys.Return Or e.KeyCode = Keys.Tab) Then
                If (txt12顧客From.Text <> "") Then
                    If CLng(txt12顧客From.Text) <> 0 Then
                        txt12顧客To.Text = txt12顧客From.Text
                    End If
                End If
            End If
        End If

    End Sub
    Private Sub txt13客層From_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt13客層From.KeyDown
        If (gudt項目Data(C_客層).mintCopyFlag = 1) Then
            If (e.KeyCode = Keys.Return Or e.KeyCode = Keys.Tab) Then
                If (txt13客層From.Text <> "") Then
                    If CLng(txt13客層From.Text) <> 0 Then
                        txt13客層To.Text = txt13客層From.Text
                    End If
                End If
            End If
        End If

    End Sub
    ''' <summary>
    ''' Item 14 returns to CInt, so its From text must fit the Integer range of -2147483648 to
    ''' 2147483647 for the copy test to complete.
    ''' </summary>
    Private Sub txt14酒級From_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt14酒級From.KeyDown
        If (gudt項目Data(C_酒級).mintCopyFlag = 1) Then
            If (e.KeyCode = Keys.Return Or e.KeyCode = Keys.Tab) Then
                If (txt14酒級From.Text <> "") Then
                    If CInt(txt14酒級From.Text) <> 0 Then
                        txt14酒級To.Text = txt14酒級From.Text
                    End If
                End If
            End If
        End If

    End Sub
    ''' <summary>
    ''' Items 15 to 23 all use the CInt form of the copy. Only the item constant and the control
    ''' pair differ from one handler to the next.
    ''' </summary>
    Private Sub txt15レジ番号From_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt15レジ番号From.KeyDown
        If (gudt項目Data(C_レジ番号).mintCopyFlag = 1) Then
            If (e.KeyCode = Keys.Return Or e.KeyCode = Keys.Tab) Then
                If (txt15レジ番号From.Text <> "") Then
                    If CInt(txt15レジ番号From.Text) <> 0 Then
                        txt15レジ番号To.Text = txt15レジ番号From.Text
                    End If
                End If
            End If
        End If

    End Sub
    Private Sub txt16棚番号From_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt16棚番号From.KeyDown
        If (gudt項目Data(C_棚番号).mintCopyFlag = 1) Then
            If (e.KeyCode = Keys.Return Or e.KeyCode = Keys.Tab) Then
                If (txt16棚番号From.Text <> "") Then
                    If CInt(txt16棚番号From.Text) <> 0 Then
                        txt16棚番号To.Text = txt16棚番号From.Text
                    End If
                End If
            End If
        End If

    End Sub
    Private Sub txt17端末番号From_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt17端末番号From.KeyDown
        If (gudt項目Data(C_端末番号).mintCopyFlag = 1) Then
            If (e.KeyCode = Keys.Return Or e.KeyCode = Keys.Tab) Then
                If (txt17端末番号From.Text <> "") Then
                    If CInt(txt17端末番号From.Text) <> 0 Then
                        txt17端末番号To.Text = txt17端末番号From.Text
                    End If
                End If
            End If
        End If

    End Sub
    Private Sub txt18区分From_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt18区分From.KeyDown
        If (gudt項目Data(C_区分).mintCopyFlag = 1) Then
            If (e.KeyCode = Keys.Return Or e.KeyCode = Keys.Tab) Then
                If (txt18区分From.Text <> "") Then
                    If CInt(txt18区分From.Text) <> 0 Then
                        txt18区分To.Text = txt18区分From.Text
                    End If
                End If
            End If
        End If

    End Sub
    Private Sub txt19振替区分From_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt19振替区分From.KeyDown
        If (gudt項目Data(C_振替区分).mintCopyFlag = 1) Then
            If (e.KeyCode = Keys.Return Or e.KeyCode = Keys.Tab) Then
                If (txt19振替区分From.Text <> "") Then
                    If CInt(txt19振替区分From.Text) <> 0 Then
                        txt19振替区分To.Text = txt19振替区分From.Text
                    End If
                End If
            End If
        End If

    End Sub
    Private Sub txt20伝票番号From_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt20伝票番号From.KeyDown
        If (gudt項目Data(C_伝票番号).mintCopyFlag = 1) Then
            If (e.KeyCode = Keys.Return Or e.KeyCode = Keys.Tab) Then
                If (txt20伝票番号From.Text <> "") Then
                    If CInt(txt20伝票番号From.Text) <> 0 Then
                        txt20伝票番号To.Text = txt20伝票番号From.Text
                    End If
                End If
            End If
        End If

    End Sub
    Private Sub txt21特売From_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt21特売From.KeyDown
        If (gudt項目Data(C_特売).mintCopyFlag = 1) Then
            If (e.KeyCode = Keys.Return Or e.KeyCode = Keys.Tab) Then
                If (txt21特売From.Text <> "") Then
                    If CInt(txt21特売From.Text) <> 0 Then
                        txt21特売To.Text = txt21特売From.Text
                    End If
                End If
            End If
        End If

    End Sub
    Private Sub txt22委託From_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt22委託From.KeyDown
        If (gudt項目Data(C_委託).mintCopyFlag = 1) Then
            If (e.KeyCode = Keys.Return Or e.KeyCode = Keys.Tab) Then
                If (txt22委託From.Text <> "") Then
                    If CInt(txt22委託From.Text) <> 0 Then
                        txt22委託To.Text = txt22委託From.Text
                    End If
                End If
            End If
        End If

    End Sub
    Private Sub txt23移動先店舗From_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt23移動先店舗From.KeyDown
        If (gudt項目Data(C_移動先店舗).mintCopyFlag = 1) Then
            If (e.KeyCode = Keys.Return Or e.KeyCode = Keys.Tab) Then
                If (txt23移動先店舗From.Text <> "") Then
                    If CInt(txt23移動先店舗From.Text) <> 0 Then
                        txt23移動先店舗To.Text = txt23移動先店舗From.Text
                    End If
                End If
            End If
        End If

    End Sub
    ''' <summary>
    ''' Item 24 runs the same CInt copy as the items above it when its copy flag is 1.
    ''' </summary>
    Private Sub txt24年月From_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt24年月From.KeyDown
        If (gudt項目Data(C_年月).mintCopyFlag = 1) Then
            If (e.KeyCode = Keys.Return Or e.KeyCode = Keys.Tab) Then
                If (txt24年月From.Text <> "") Then
                    If CInt(txt24年月From.Text) <> 0 Then
                        txt24年月To.Text = txt24年月From.Text
                    End If
                End If
            End If
        End If
        If (gudt項目Data(C_年月).mintToTxtFlag = 0) Then
            If (e.KeyCode = Keys.Return Or e.KeyCode = Keys.Tab) Then
            End If
        End If
    End Sub
    Private Sub txt24年月To_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt24年月To.KeyDown
        If (e.KeyCode = Keys.Return Or e.KeyCode = Keys.Tab) Then
        End If
    End Sub
    ''' <summary>
    ''' The date items 25 to 27 also pass the whole text through CInt, so the copy happens only when
    ''' the box holds plain digits. An eight-digit number fits within the Integer range, but text
    ''' with separators cannot convert.
    ''' </summary>
    Private Sub txt25伝票日付From_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt25伝票日付From.KeyDown
        If (gudt項目Data(C_伝票日付).mintCopyFlag = 1) Then
            If (e.KeyCode = Keys.Return Or e.KeyCode = Keys.Tab) Then
                If (txt25伝票日付From.Text <> "") Then
                    If CInt(txt25伝票日付From.Text) <> 0 Then
                        txt25伝票日付To.Text = txt25伝票日付From.Text
                    End If
                End If
            End If
        End If

    End Sub
    Private Sub txt26入荷日付From_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt26入荷日付From.KeyDown
        If (gudt項目Data(C_入荷日付).mintCopyFlag = 1) Then
            If (e.KeyCode = Keys.Return Or e.KeyCode = Keys.Tab) Then
                If (txt26入荷日付From.Text <> "") Then
                    If CInt(txt26入荷日付From.Text) <> 0 Then
                        txt26入荷日付To.Text = txt26入荷日付From.Text
                    End If
                End If
            End If
        End If

    End Sub
    Private Sub txt27発注日付From_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt27発注日付From.KeyDown
        If (gudt項目Data(C_発注日付).mintCopyFlag = 1) Then
            If (e.KeyCode = Keys.Return Or e.KeyCode = Keys.Tab) Then
                If (txt27発注日付From.Text <> "") Then
                    If CInt(txt27発注日付From.Text) <> 0 Then
                        txt27発注日付To.Text = txt27発注日付From.Text
                    End If
                End If
            End If
        End If

    End Sub
    ''' <summary>
    ''' Items 28 to 30 use CLng like items 10 to 13, which gives their zero test the Long range.
    ''' </summary>
    Private Sub txt28ダミー1From_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt28ダミー1From.KeyDown
        If (gudt項目Data(C_ダミー1).mintCopyFlag = 1) Then
            If (e.KeyCode = Keys.Return Or e.KeyCode = Keys.Tab) Then
                If (txt28ダミー1From.Text <> "") Then
                    If CLng(txt28ダミー1From.Text) <> 0 Then
                        txt28ダミー1To.Text = txt28ダミー1From.Text
                    End If
                End If
            End If
        End If

    End Sub
    Private Sub txt29ダミー2From_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt29ダミー2From.KeyDown
        If (gudt項目Data(C_ダミー2).mintCopyFlag = 1) Then
            If (e.KeyCode = Keys.Return Or e.KeyCode = Keys.Tab) Then
                If (txt29ダミー2From.Text <> "") Then
                    If CLng(txt29ダミー2From.Text) <> 0 Then
                        txt29ダミー2To.Text = txt29ダミー2From.Text
                    End If
                End If
            End If
        End If

    End Sub
    Private Sub txt30ダミー3From_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt30ダミー3From.KeyDown
        If (gudt項目Data(C_ダミー3).mintCopyFlag = 1) Then
            If (e.KeyCode = Keys.Return Or e.KeyCode = Keys.Tab) Then
                If (txt30ダミー3From.Text <> "") Then
                    If CLng(txt30ダミー3From.Text) <> 0 Then
                        txt30ダミー3To.Text = txt30ダミー3From.Text
                    End If
                End If
            End If
        End If

    End Sub
#End Region
#Region "Click"
    ''' <summary>
    ''' Each label click stores the item number in intTag and moves focus to the From or To box
    ''' before calling subHome_Key_Down. That call receives only the item number, so the active
    ''' control is what tells which box of the pair is meant.
    ''' </summary>
    Private Sub lbl03店舗_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbl03店舗.Click
        ' intTag is not declared in this handler, so it outlives the call and keeps the item
        ' number of the last label clicked until something else assigns it.
        intTag = C_店舗
        ' Assigning ActiveControl moves focus, so the box that had focus loses it and its
        ' LostFocus handler in this file may run before subHome_Key_Down is reached.
        Me.ActiveControl = txt03店舗From
        subHome_Key_Down(intTag)
    End Sub
    ''' <summary>
    ''' The から label sets the same item number but makes the To box active.
    ''' </summary>
    Private Sub lbl03店舗から_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbl03店舗から.Click
        intTag = C_店舗
        Me.ActiveControl = txt03店舗To
        subHome_Key_Down(intTag)
    End Sub
    ''' <summary>
    ''' Items 04 to 12, 15 and 23 repeat this pair of handlers. The plain label targets the From
    ''' box, the から label targets the To box, and both pass the same item constant.
    ''' </summary>
    Private Sub lbl04大分類_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbl04大分類.Click
        intTag = C_大分類
        Me.ActiveControl = txt04大分類From
        subHome_Key_Down(intTag)
    End Sub
    Private Sub lbl04大分類から_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbl04大分類から.Click
        intTag = C_大分類
        Me.ActiveControl = txt04大分類To
        subHome_Key_Down(intTag)
    End Sub
    Private Sub lbl05分類_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbl05分類.Click
        intTag = C_分類
        Me.ActiveControl = txt05分類From
        subHome_Key_Down(intTag)
    End Sub
    Private Sub lbl05分類から_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbl05分類から.Click
        intTag = C_分類
        Me.ActiveControl = txt05分類To
        subHome_Key_Down(intTag)
    End Sub
    Private Sub lbl06部門_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbl06部門.Click
        intTag = C_部門
        Me.ActiveControl = txt06部門From
        subHome_Key_Down(intTag)
    End Sub
    Private Sub lbl06部門から_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbl06部門から.Click
        intTag = C_部門
        Me.ActiveControl = txt06部門To
        subHome_Key_Down(intTag)
    End Sub
    Private Sub lbl07仕入_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbl07仕入.Click
        intTag = C_仕入
        Me.ActiveControl = txt07仕入From
        subHome_Key_Down(intTag)
    End Sub
    Private Sub lbl07仕入から_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbl07仕入から.Click
        intTag = C_仕入
        Me.ActiveControl = txt07仕入To
        subHome_Key_Down(intTag)
    End Sub
    Private Sub lbl08メーカー_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbl08メーカー.Click
        intTag = C_メーカー
        Me.ActiveControl = txt08メーカーFrom
        subHome_Key_Down(intTag)
    End Sub
    Private Sub lbl08メーカーから_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbl08メーカーから.Click
        intTag = C_メーカー
        Me.ActiveControl = txt08メーカーTo
        subHome_Key_Down(intTag)
    End Sub
    Private Sub lbl09クラス_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbl09クラス.Click
        intTag = C_クラス
        Me.ActiveControl = txt09クラスFrom
        subHome_Key_Down(intTag)
    End Sub
    Private Sub lbl09クラスから_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbl09クラスから.Click
        intTag = C_クラス
        Me.ActiveControl = txt09クラスTo
        subHome_Key_Down(intTag)
    End Sub
    Private Sub lbl10商品_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbl10商品.Click
        intTag = C_商品
        Me.ActiveControl = txt10商品From
        subHome_Key_Down(intTag)
    End Sub
    Private Sub lbl10商品から_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbl10商品から.Click
        intTag = C_商品
        Me.ActiveControl = txt10商品To
        subHome_Key_Down(intTag)
    End Sub
    Private Sub lbl11担当_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbl11担当.Click
        intTag = C_担当
        Me.ActiveControl = txt11担当From
        subHome_Key_Down(intTag)
    End Sub
    Private Sub lbl11担当から_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbl11担当から.Click
        intTag = C_担当
        Me.ActiveControl = txt11担当To
        subHome_Key_Down(intTag)
    End Sub
    Private Sub lbl12顧客_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbl12顧客.Click

        intTag = C_顧客
        Me.ActiveControl = txt12顧客From
        subHome_Key_Down(intTag)
    End Sub
    Private Sub lbl12顧客から_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbl12顧客から.Click
        intTag = C_顧客
        Me.ActiveControl = txt12顧客To
        subHome_Key_Down(intTag)
    End Sub
    ''' <summary>
    ''' subHome_Key_Down receives the constant passed here, not the number in the label's name.
    ''' </summary>
    Private Sub lbl15レジ番号_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbl15レジ番号.Click
        intTag = C_レジ番号
        Me.ActiveControl = txt15レジ番号From
        subHome_Key_Down(intTag)
    End Sub
    Private Sub lbl15レジ番号から_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbl15レジ番号から.Click
        intTag = C_レジ番号
        Me.ActiveControl = txt15レジ番号To
        subHome_Key_Down(intTag)
    End Sub
    Private Sub lbl23移動先店舗_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbl23移動先店舗.Click
        intTag = C_移動先店舗
        Me.ActiveControl = txt23移動先店舗From
        subHome_Key_Down(intTag)
    End Sub
    ''' <summary>
    ''' This handler also passes C_移動先店舗, so it differs from lbl23移動先店舗_Click only in which box it
    ''' makes active.
    ''' </summary>
    Private Sub lbl23移動先店舗から_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbl23移動先店舗から.Click
        intTag = C_移動先店舗
        Me.ActiveControl = txt23移動先店舗To
        subHome_Key_Down(intTag)
    End Sub
#End Region
#Region "LostFocus処理"
    '----------------------------------------------------------------------
    '   機能:   未使用項目
    '----------------------------------------------------------------------
    Private Sub txt01日付From_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt01日付From.LostFocus

        ' This flag is cleared on every entry and set again only on paths that push focus back to
        ' this box. After the handler runs, it shows whether the last focus loss was rejected.
        mblnERR_On = False

        ' This captures the form's active control at entry, before any Focus call later in the
        ' handler can change it.
        mconCONTROL = Me.ActiveControl

        ' A cancel key, or an error already flagged by the control, skips all checks.
        ' mblnChk_Cancel is reset on every exit, so the skip covers only one focus loss.
        If mblnChk_Cancel = True Or txt01日付From.NnsErrValue = True Then
            'キャンセルキーの場合チェックしない。または項目Controlがエラーの場合
            mblnChk_Cancel = False
            ' Leaving here keeps mblnERR_On False, so a skipped check never reports an error.
            Exit Sub
            End If

        ' In VB, comparing a String with Nothing treats Nothing as an empty string, so this branch
        ' catches an empty box as well as a Nothing value.
        If txt01日付From.Text = Nothing Then
            ' An empty box is refilled with the start date and focus is returned to it.
            txt01日付From.Text = Format(gintSTART_Date, "0000/00/00")

            ' Calling Focus inside LostFocus pulls focus back to this box even though the user was
            ' leaving it.
            Me.txt01日付From.Focus()
            ' mblnERR_On marks this exit as rejected. mblnChk_Cancel is cleared explicitly because
            ' Exit Sub bypasses the reset at the end of the handler.
            mblnERR_On = True
            mblnChk_Cancel = False
            Exit Sub
            End If

        ' Reaching this line means a non-empty value was accepted unchanged. The From box has no
        ' range check of its own because the To box handler compares the pair.
        mblnChk_Cancel = False
    End Sub
    '----------------------------------------------------------------------
    '   機能:   未使用項目
    '----------------------------------------------------------------------
    Private Sub txt01日付To_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt01日付To.LostFocus
        ' clsDB is used only on the range-error path, to fetch the message text.
        Dim clsDB As clsCommDB.mclsCommDB

        ' The error flag is cleared first, so it stays False unless one of the branches below sets
        ' it.
        mblnERR_On = False

        mconCONTROL = Me.ActiveControl

        If mblnChk_Cancel = True Or txt01日付To.NnsErrValue = True Then
            'キャンセルキーの場合チェックしない。または項目Controlがエラーの場合
            mblnChk_Cancel = False
            Exit Sub
            End If

        ' The same Nothing comparison as in the From handler detects an empty To box.
        If txt01日付To.Text = Nothing Then
            ' Unlike the From box, there is no exit after refilling, so the range check below
            ' still runs against the default value.
            txt01日付To.Text = Format(gintSTART_Date, "0000/00/00")
            ' Focus and the error flag are set here, but execution continues. The range check
            ' below may call Focus again, and on a valid range mblnERR_On keeps the True set by
            ' this step.
            Me.txt01日付To.Focus()
            mblnERR_On = True
            End If

        ' The two boxes are compared as text, so the order check holds only while both contain
        ' values in the same fixed-width format.
        If txt01日付From.Text > txt01日付To.Text Then
            ' gobjCommDB is assigned to a local variable only for the two member accesses that
            ' follow.
            clsDB = gobjCommDB
            ' Message 16,16 is copied into mcntFPstrMsg only when FncGET_MSG returns True. It is
            ' shown through cntsubFP_Disp(5), and focus goes back to the To box.
            If clsDB.FncGET_MSG(16, 16) = True Then
                CntFP.mcntFPstrMsg = clsDB.mstrMsg_1
                End If
            ' The display call runs even when FncGET_MSG returns False, and mcntFPstrMsg then
            ' keeps whatever text it held before.
            Call CntFP.cntsubFP_Disp(5)
            Me.txt01日付To.Focus()
            mblnERR_On = True
            ' mblnChk_Cancel is cleared before the early exit because the reset at the end of the
            ' handler is skipped.
            mblnChk_Cancel = False
            Exit Sub
        Else
            ' A valid range clears the message and redisplays it, which removes any earlier range
            ' error.
            CntFP.mcntFPstrMsg = ""
            ' Clearing the text before cntsubFP_Disp(5) blanks that area on every accepted range,
            ' including any message unrelated to the range that was showing.
            Call CntFP.cntsubFP_Disp(5)
            End If
        mblnChk_Cancel = False
    End Sub
    '------------------------------------------------------------------------------------
    '   未使用項目
    '------------------------------------------------------------------------------------
    '----------------------------------------------------------------------
    '   機能:   未使用項目
    '----------------------------------------------------------------------
    Private Sub txt02時間From_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt02時間From.LostFocus

        ' As in the date handlers, the flag is False unless a branch below rejects the value.
        mblnERR_On = False

        mconCONTROL = Me.ActiveControl

        ' A cancel key or an error already flagged by the control skips the checks, and
        ' mblnChk_Cancel is reset so that the skip applies only once.
        If mblnChk_Cancel = True Or txt02時間From.NnsErrValue = True Then
            'キャンセルキーの場合チェックしない。または項目Controlがエラーの場合
            mblnChk_Cancel = False
            Exit Sub
            End If

        ' When the box is empty, the default comes from gintSTART_Time. For a value of 93000,
        ' Format gives "093000", Mid keeps "0930", CInt makes 930, and the "00:00" pattern writes
        ' "09:30", dropping the seconds.
        If txt02時間From.Text = Nothing Then
            ' The hours and minutes of gintSTART_Time (HHmmss).
            txt02時間From.Text = Format(CInt(Mid(Format(gintSTART_Time, "000000"), 1, 4)), "00:00")
            Me.txt02時間From.Focus()
            mblnERR_On = True
            ' mblnChk_Cancel is cleared here because Exit Sub bypasses the reset at the end of the
            ' handler.
            mblnChk_Cancel = False
            Exit Sub
            End If

        ' A non-empty time is accepted unchanged here, and the ordering of the pair is checked
        ' only when the To box loses focus.
        mblnChk_Cancel = False
    End Sub
    '----------------------------------------------------------------------
    '   機能:   未使用項目
    '----------------------------------------------------------------------
    Private Sub txt02時間To_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt02時間To.LostFocus
        ' clsDB is needed only when the two times are out of order.
        Dim clsDB As clsCommDB.mclsCommDB

        mblnERR_On = False

        mconCONTROL = Me.ActiveControl

        If mblnChk_Cancel = True Or txt02時間To.NnsErrValue = True Then
            'キャンセルキーの場合チェックしない。または項目Controlがエラーの場合
            mblnChk_Cancel = False
            Exit Sub
            End If

        If txt02時間To.Text = Nothing Then
            ' This uses the same default as the From box, but processing continues afterwards, so
            ' the range check still runs.
            txt02時間To.Text = Format(CInt(Mid(Format(gintSTART_Time, "000000"), 1, 4)), "00:00")
            ' As with the date To box, the default is written and focus is set, then the range
            ' check below decides which message is displayed.
            Me.txt02時間To.Focus()
            mblnERR_On = True
            End If

        ' This is the same text comparison as the date range. Equal-width "00:00" values compare
        ' in time order.
        If txt02時間From.Text > txt02時間To.Text Then
            ' This branch runs only when the From text sorts after the To text. For example,
            ' "10:15" against "09:30" fails the check because '1' is greater than '0'.
            clsDB = gobjCommDB
            If clsDB.FncGET_MSG(16, 16) = True Then
                CntFP.mcntFPstrMsg = clsDB.mstrMsg_1
                End If
            ' Message 16,16 is reused for time ranges, so the same text is shown for a bad time
            ' range as for a bad date range.
            Call CntFP.cntsubFP_Disp(5)
            Me.txt02時間To.Focus()
            mblnERR_On = True
            mblnChk_Cancel = False
            Exit Sub
        Else
            ' A valid time range blanks the message area in the same way as the date range.
            CntFP.mcntFPstrMsg = ""
            Call CntFP.cntsubFP_Disp(5)
            End If
        mblnChk_Cancel = False
    End Sub
    '----------------------------------------------------------------------
    '   機能:   未使用項目
    '----------------------------------------------------------------------
    Private Sub txt03店舗From_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt03店舗From.LostFocus
        ' intTEN holds the numeric store code taken from the first five characters of the box.
        Dim intTEN As Integer
        Dim dtrRow As DataRow
        ' Rows.Find takes an array of key values. This one-element array matches a single-column
        ' primary key, which gdtbTenpo must have for Find to work.
        Dim objFindKey(0) As Object

        mblnERR_On = False

        mconCONTROL = Me.ActiveControl
        ' When mintHomeFlag is 1, the box takes mstrCd and the name label takes mstrNm directly,
        ' with no lookup in gdtbTenpo. The flag is reset so that the next focus loss is validated
        ' normally.
        If mintHomeFlag = 1 Then
            ' This path runs before the cancel and NnsErrValue checks, so the values in mstrCd and
            ' mstrNm are written even when mblnChk_Cancel is set.
            txt03店舗From.Text = mstrCd
            lbl03店舗NmFrom.Text = mstrNm
            mintHomeFlag = 0
            ' prcEndProcess clears mblnChk_Cancel, so this path also ends any pending one-time
            ' cancel skip.
            GoTo prcEndProcess

        End If

        ' Both skip causes jump to prcEndProcess, which clears mblnChk_Cancel and leaves
        ' mblnERR_On False.
        If mblnChk_Cancel = True Or txt03店舗From.NnsErrValue = True Then
            'キャンセルキーの場合チェックしない。または項目Controlがエラーの場合
            GoTo prcEndProcess
            End If


        ' The Nothing comparison treats an empty box as Nothing, the same as in the date and time
        ' handlers.
        If txt03店舗From.Text = Nothing Then
            ' An empty store box is refilled with the item's initial From value and focus is
            ' returned to it.
            txt03店舗From.Text = gudt項目Data(C_店舗).mlngInitFrom

            ' Exit Sub here bypasses prcEndProcess, so mblnChk_Cancel is cleared explicitly two
            ' lines below.
            Me.txt03店舗From.Focus()
            mblnERR_On = True
            mblnChk_Cancel = False
            Exit Sub
            End If

        ' Only the first five characters form the store code; they must be numeric.
        intTEN = CInt(Mid(txt03店舗From.Text, 1, 5))
        ' For box text "12345678", Mid keeps "12345", so the key is 12345. Shorter text such as
        ' "12" is used whole, giving 12.
        objFindKey(0) = intTEN

        ' gintTenpo is set before the lookup, so it holds the entered code even when no store
        ' matches.
        gintTenpo = intTEN

        ' Find returns Nothing when no row has this key, and that case is handled next.
        dtrRow = gdtbTenpo.Rows.Find(objFindKey)
        If dtrRow Is Nothing Then
            ' An unknown code, including 0, leaves the name label blank and gstrTenpoNm unchanged.
            lbl03店舗NmFrom.Text = ""
            If txt03店舗From.Text = "0" Then
                lbl03店舗NmFrom.Text = ""
                GoTo prcEndProcess

            End If
        Else
            ' The label shows the NM column of the matched row as text.
            lbl03店舗NmFrom.Text = dtrRow.Item("NM").ToString
            ' gstrTenpoNm is updated only when a store matches, so it keeps the name of the last
            ' matched store otherwise.
            gstrTenpoNm = dtrRow.Item("NM").ToString
            GoTo prcEndProcess

        End If
' Every path through this handler except the empty-box refill reaches this label, so
' mblnChk_Cancel is reset whichever branch ran.
prcEndProcess:
        mblnChk_Cancel = False
    End Sub
#End Region

End Class
