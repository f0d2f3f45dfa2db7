''' <summary>起動・検索（F11）・条件・F3・F1</summary>
Public Class StartSearchTests

    <Fact>
    Public Sub Start_lays_out_the_defined_rows_and_first_search_fills_the_grid()
        Ui.Run(Sub()
                   Prepare()
                   ' StartForm returns after Shown, so the default search has already run and the
                   ' grid can be checked without F11.
                   Dim frm = StartForm()
                   Assert.Equal("商品マスタ出力処理", Ui.Ctl(Of Label)(frm, "lblTITLE").Text)
                   For Each row In {"lbl01日付", "lbl03店舗", "lbl06部門", "lbl08メーカー", "lbl09クラス", "lbl16棚番号", "lbl28ダミー1", "gbxMain1"}
                       Assert.True(Ui.Ctl(Of Control)(frm, row).Visible, row)
                   Next
                   For Each row In {"lbl02時間", "lbl04大分類", "lbl05分類", "lbl07仕入", "lbl10商品", "lbl11担当", "lbl30ダミー3", "gbxMain2"}
                       Assert.False(Ui.Ctl(Of Control)(frm, row).Visible, row)
                   Next
                   '店舗 1～99999、削除品を除く
                   Assert.Equal("4901,4902,4903,4904,4905", GridCodes(frm))
                   ' F8 counts as enabled only when the first search has listed rows.
                   Assert.True(FkeyEnabled(frm, 8))
                   frm.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub Store_zero_at_start_asks_for_the_store()
        Ui.Run(Sub()
                   ' This writes processing store 99999 and store 0 into CommDB.xml before the
                   ' form starts.
                   Prepare(int処理店舗:=99999, int店舗:=0)
                   Using w As New DialogWatcher
                       Dim frm = StartForm()
                       Assert.Equal({"店舗を指定してください。"}, w.Messages)
                       Assert.Same(Ui.Ctl(Of Control)(frm, "txt03店舗From"), frm.ActiveControl)
                       ' GridCodes returns "" for a hidden grid, so this checks that no search
                       ' result is shown.
                       Assert.Equal("", GridCodes(frm))
                       frm.Close()
                   End Using
               End Sub)
    End Sub

    <Fact>
    Public Sub An_empty_store_box_takes_Enter_and_Home()
        Ui.Run(Sub()
                   Prepare(int処理店舗:=99999, int店舗:=0)
                   Using w As New DialogWatcher
                       w.OnForm = Function(f As Form)
                                      If TypeOf f IsNot FrmMASTER_GET.FRM_MASGET Then Return False
                                      f.Close()
                                      Return True
                                  End Function
                       Dim frm = StartForm()
                       Dim box = Ui.Ctl(Of TextBox)(frm, "txt03店舗From")
                       ' OnKeyDown is Protected, so it is reached by reflection. Invoke on this
                       ' virtual method runs the control's most derived override, and that
                       ' override raises the KeyDown handlers.
                       Dim onKeyDown = GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
                       Dim toBox = Ui.Ctl(Of TextBox)(frm, "txt03店舗To")
                       Dim strTo = toBox.Text
                       box.Text = ""
                       ' Enter in an emptied From box must leave the To box as it was.
                       onKeyDown.Invoke(box, {New KeyEventArgs(Keys.Return)})
                       Assert.Equal(strTo, toBox.Text)
                       ' Home is sent to the form itself. The pump that follows gives the
                       ' watcher's 150 ms timer a tick to see the modal master search.
                       onKeyDown.Invoke(frm, {New KeyEventArgs(Keys.Home)})
                       Ui.Pump()
                       Assert.Contains("FRM_MASGET", w.Seen)
                       frm.Close()
                   End Using
               End Sub)
    End Sub

    <Fact>
    Public Sub Each_condition_narrows_the_rows()
        Ui.Run(Sub()
                   Prepare()
                   Dim frm = StartForm()
                   ' Each call sets one box (or both boxes of a range), searches with F11, records
                   ' the codes and then resets with F3, so every condition is tested alone against
                   ' the default range.
                   Dim search = Function(box As String, value As String, box2 As String) As String
                                    SetText(frm, box, value)
                                    If box2 IsNot Nothing Then SetText(frm, box2, value)
                                    Ui.PressKey(frm, 11)
                                    Dim codes = GridCodes(frm)
                                    Ui.PressKey(frm, 3)
                                    Return codes
                                End Function
                   ' Store To = 1 drops 4905, the only store 2 row.
                   Assert.Equal("4901,4902,4903,4904", search("txt03店舗To", "1", Nothing))
                   ' Department 1 covers 4901, 4904 and 4905.
                   Assert.Equal("4901,4904,4905", search("txt06部門To", "1", Nothing))
                   ' Maker From 1002 keeps 4902 and 4904 (maker 1002) and 4903 (maker 1003), and
                   ' drops the 1001 rows.
                   Assert.Equal("4902,4903,4904", search("txt08メーカーFrom", "1002", Nothing))
                   ' Class 1 covers 4901 and 4905.
                   Assert.Equal("4901,4905", search("txt09クラスTo", "1", Nothing))
                   ' Only 4903 (20230301) and 4904 (20240101) have a date on or after 2022/01/01.
                   Assert.Equal("4903,4904", search("txt01日付From", "2022/01/01", Nothing))
                   ' Shelf 200 used as both From and To matches only 4902.
                   Assert.Equal("4902", search("txt16棚番号From", "200", "txt16棚番号To"))
                   '前方一致と部分一致
                   Assert.Equal("4901,4902,4905", search("txt28ダミー1From", "りんご", Nothing))
                   ' This radio button switches the dummy-1 condition to a contains match, which
                   ' adds 4903.
                   Ui.Ctl(Of RadioButton)(frm, "rbn2_1").Checked = True
                   SetText(frm, "txt28ダミー1From", "りんご")
                   Ui.PressKey(frm, 11)
                   Assert.Equal("4901,4902,4903,4905", GridCodes(frm))
                   frm.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub No_rows_shows_message_15()
        Ui.Run(Sub()
                   Prepare()
                   Using w As New DialogWatcher
                       Dim frm = StartForm()
                       ' No product has department 9, so the search must report that there is no
                       ' data.
                       SetText(frm, "txt06部門From", "9")
                       SetText(frm, "txt06部門To", "9")
                       Ui.PressKey(frm, 11)
                       Assert.Equal({"該当するデータがありません。"}, w.Messages)
                       frm.Close()
                   End Using
               End Sub)
    End Sub

    <Fact>
    Public Sub Leaving_a_box_looks_up_the_name_and_checks_the_range()
        Ui.Run(Sub()
                   Prepare()
                   Dim frm = StartForm()
                   Dim fromBox = Ui.Ctl(Of TextBox)(frm, "txt06部門From")
                   Dim toBox = Ui.Ctl(Of TextBox)(frm, "txt06部門To")
                   ' Moving focus away from the From box runs its leave check, which looks up the
                   ' name of department 2.
                   fromBox.Focus() : fromBox.Text = "2" : toBox.Focus() : Ui.Pump()
                   Assert.Equal("飲料部門", Ui.Ctl(Of Label)(frm, "lbl06部門NmFrom").Text)
                   ' With To = 1 below From = 2, the panel message reports a reversed range and
                   ' focus is held on the To box.
                   toBox.Text = "1" : Ui.Ctl(Of TextBox)(frm, "txt08メーカーFrom").Focus() : Ui.Pump()
                   Dim fp = Ui.Ctl(Of cntFkeyPanel86.cntFkeyPanel86)(frm, "CntFP")
                   Assert.Equal("範囲の開始が終了より大きくなっています。", fp.mcntFPstrMsg)
                   Assert.Same(toBox, frm.ActiveControl)
                   '桁の少ない開始も数で比べる
                   toBox.Text = "10" : fromBox.Focus() : Ui.Pump()
                   ' "10" sorts before "2" as text, but as numbers 2 ≤ 10, so the message is
                   ' cleared and focus is free to move.
                   Assert.Equal("", fp.mcntFPstrMsg)
                   Assert.Same(fromBox, frm.ActiveControl)
                   '空けて離れると初期値に戻る
                   fromBox.Text = "" : toBox.Focus() : Ui.Pump()
                   ' The emptied From box is refilled with "0", and focus stays on it.
                   Assert.Equal("0", fromBox.Text)
                   Assert.Same(fromBox, frm.ActiveControl)
                   frm.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub Double_click_opens_the_master_search_and_puts_back_the_chosen_code_and_name()
        Ui.Run(Sub()
                   Prepare()
                   Using w As New DialogWatcher
                       w.OnForm = Function(f As Form)
                                      If TypeOf f IsNot FrmMASTER_GET.FRM_MASGET Then Return False
                                      Dim dgv = Ui.All(Of DataGridView)(f).First
                                      ' The second row (index 1) of the master search grid is
                                      ' chosen with 選択. The assertions expect it to be department
                                      ' 2, 飲料部門.
                                      dgv.CurrentCell = dgv.Rows(1).Cells(0)
                                      Ui.All(Of Button)(f).First(Function(b) b.Text = "選択").PerformClick()
                                      Return True
                                  End Function
                       Dim frm = StartForm()
                       Dim box = Ui.Ctl(Of TextBox)(frm, "txt06部門From")
                       box.Focus() : Ui.Pump()
                       ' OnDoubleClick is Protected and is called by reflection on the box's own
                       ' runtime type.
                       box.GetType.GetMethod("OnDoubleClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(box, {EventArgs.Empty})
                       Ui.Pump()
                       Assert.Equal("2", box.Text)
                       Assert.Equal("飲料部門", Ui.Ctl(Of Label)(frm, "lbl06部門NmFrom").Text)
                       frm.Close()
                   End Using
               End Sub)
    End Sub

    <Fact>
    Public Sub Thousand_rows_ask_before_listing_and_No_resets_the_screen()
        Ui.Run(Sub()
                   ' The recursive CTE adds 1000 store-3 products with codes 10001 to 11000. Added
                   ' to the five non-deleted test rows in stores 1 and 2, that gives 1005 rows,
                   ' the zero-padded count in the expected prompt.
                   Prepare(extra:={"WITH RECURSIVE N(I) AS (SELECT 1 UNION ALL SELECT I + 1 FROM N WHERE I < 1000) INSERT INTO SYOHN (KAISYA, TENPO, CD, NM, BUMON, MAKER, CLASS, SETDATE, TANABAN, DELDATE) SELECT 1, 3, 10000 + I, '大量品', 1, 10, 1, 20200101, 100, 0 FROM N"})
                   ' The prompt is answered No, so the listing must not happen.
                   Using w As New DialogWatcher With {.MsgAnswer = DialogResult.No}
                       Dim frm = StartForm()
                       Dim db = OpenDb()
                       ' m(n) reads message n from the same message table the form uses, or "?"
                       ' when it is missing, so the expected text follows the data and not
                       ' hard-coded wording.
                       Dim m = Function(n As Integer) If(db.FncGET_MSG(n, 0), db.mstrMsg_1, "?")
                       ' One prompt is expected, made of messages 18, 45, the count, 46, 19 and
                       ' 47, joined as shown with CRLF breaks.
                       Assert.Equal({m(18) & vbCrLf & m(45) & "0001005" & m(46) & vbCrLf & m(19) & vbCrLf & m(47)}, w.Messages)
                       db.mcnnMate.Close()
                       ' After No, the grid is hidden and F8 is disabled, as after a reset.
                       Assert.Equal("", GridCodes(frm))
                       Assert.False(FkeyEnabled(frm, 8))
                       frm.Close()
                   End Using
               End Sub)
    End Sub

    <Fact>
    Public Sub Options_add_EOS_code_and_tax_free_columns()
        Ui.Run(Sub()
                   Prepare(options:={{73, 1}, {319, 1}}, extra:={"INSERT INTO EOSCD (KAISYA, TENPO, SIIRE, JAN, EOSCD) VALUES (1, 1, 1, 4902, 777)"})
                   Dim frm = StartForm()
                   Dim dgv = Ui.Ctl(Of DataGridView)(frm, "dgvBody")
                   ' Columns are read in DisplayIndex order, the order seen on screen, not the
                   ' order of the Columns collection.
                   Dim names = dgv.Columns.Cast(Of DataGridViewColumn).OrderBy(Function(c) c.DisplayIndex).Select(Function(c) c.Name).ToList
                   Assert.Equal({"CD", "SCD", "EOSCD", "NM"}, names.Take(4))
                   Assert.Contains("MENKUBN", names)
                   Dim row = dgv.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells("CD").Value) = "4902")
                   ' The EOS code for 4902 comes from the EOSCD row inserted above for company 1,
                   ' store 1.
                   Assert.Equal("777", CStr(row.Cells("EOSCD").Value))
                   frm.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub Store_lock_hides_the_store_row_and_lists_store_zero()
        Ui.Run(Sub()
                   ' 4903 is moved to store 0 so that a store-0-only listing can be told apart
                   ' from the default range.
                   Prepare(options:={{40, 1}}, extra:={"UPDATE SYOHN SET TENPO = 0 WHERE CD = 4903"})
                   Dim frm = StartForm()
                   Assert.False(Ui.Ctl(Of Control)(frm, "txt03店舗From").Visible)
                   Ui.PressKey(frm, 11)
                   ' Only 4903 is listed, because the moved row is the only one in store 0.
                   Assert.Equal("4903", GridCodes(frm))
                   frm.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub F3_resets_and_F1_closes_the_connection_and_the_form()
        Ui.Run(Sub()
                   Prepare()
                   Dim frm = StartForm()
                   SetText(frm, "txt06部門To", "1")
                   '9 時 30 分 15 秒に起動していた
                   gintSTART_Time = 93015
                   ' F3 resets every condition to its start value and clears the result.
                   Ui.PressKey(frm, 3)
                   ' The department To box returns to its default "9999".
                   Assert.Equal("9999", Ui.Ctl(Of TextBox)(frm, "txt06部門To").Text)
                   ' 93015 is shown as hours and minutes, "09:30"; the seconds are dropped.
                   Assert.Equal("09:30", Ui.Ctl(Of TextBox)(frm, "txt02時間From").Text)
                   Assert.Equal("", GridCodes(frm))
                   Assert.False(FkeyEnabled(frm, 5))
                   Ui.PressKey(frm, 1)
                   ' The form may be either disposed or just hidden after F1, and both count as
                   ' closed.
                   Assert.True(frm.IsDisposed OrElse Not frm.Visible)
                   ' F1 must also close the global connection that Prepare created.
                   Assert.Equal(ConnectionState.Closed, gobjCommDB.mcnnMate.State)
               End Sub)
    End Sub
End Class
