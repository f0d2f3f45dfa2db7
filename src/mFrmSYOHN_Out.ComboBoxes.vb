Imports FrmSYOHN_Out.ModSYOHN_Out_Main
Partial Public Class mFrmSYOHN_Out
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Both lists show the NM column, and the commit handlers read CD from the same row, so
    ''' gdtbMaker must carry both columns.
    ''' </summary>
    Private Sub subCbo08メーカー_FT_Set()
        With cbo08メーカー_F
            ' From and To bind to the same table. Under the form's shared BindingContext they
            ' share one position, so an item shown in one list is shown in the other too.
            .DataSource = gdtbMaker
            .DisplayMember = "NM"
        End With
        ' The To list gets the same table and display column, which is what ties its position to
        ' the From list.
        With cbo08メーカー_T
            .DataSource = gdtbMaker
            .DisplayMember = "NM"
        End With
    End Sub
    ''' <summary>
    ''' intSaveMakerLeft and intSaveMakerSize are shared by the From and To lists, so each restore
    ''' uses the bounds saved by whichever maker list opened last.
    ''' </summary>
    Private Sub cbo08メーカー_F_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo08メーカー_F.DropDown

        With cbo08メーカー_F
            ' For example, with the list at Left 200 and Width 150 and the code box at Left 100,
            ' SetBounds gives Left 100 and Width 200 − 100 + 150 = 250, keeping the right edge at
            ' 350.
            intSaveMakerLeft = .Left
            intSaveMakerSize = .Width
            ' Widens the list to the left so it starts at the code box while its right edge stays put.
            .SetBounds(txt08メーカーFrom.Left, .Top, intSaveMakerLeft - txt08メーカーFrom.Left + .Size.Width, .Height)
            ' At most ten rows show before the list scrolls.
            .MaxDropDownItems = 10
        End With
    End Sub

    ''' <summary>
    ''' Puts the list back to its saved bounds, then moves focus past the code box.
    ''' </summary>
    Private Sub cbo08メーカー_F_DropDownClose(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo08メーカー_F.DropDownClosed

        With cbo08メーカー_F
            .SetBounds(intSaveMakerLeft, .Top, intSaveMakerSize, .Height)
            ' Refresh redraws at once, so the restored width shows without waiting for the next
            ' paint.
            .Refresh()
        End With
        ' SelectNextControl goes forward from txt08メーカーFrom in tab order, counting only tab-stop
        ' controls, entering containers and wrapping at the end.
        Me.SelectNextControl(txt08メーカーFrom, True, True, True, True)

    End Sub

    Private Sub cbo08メーカー_F_SelectionChangeCommited(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo08メーカー_F.SelectionChangeCommitted

        ' One row supplies both the code for the text box and the name for the label, so the two
        ' always match.
        Dim dr As DataRow

        ' SelectedIndex is used as a row index into the table itself, so the list order must match
        ' Rows order. A sort or filter on the table's default view would pick the wrong row.
        dr = gdtbMaker.Rows(cbo08メーカー_F.SelectedIndex)
        With cbo08メーカー_F
            ' Restores the width here as well as in DropDownClosed, because a commit can arrive
            ' before the close, or without the list having been opened. Restoring twice with the
            ' same values changes nothing more.
            .SetBounds(intSaveMakerLeft, .Top, intSaveMakerSize, .Height)
            .Refresh()
        End With

        ' ####0 prints the code with no grouping and no leading zeros and at least one digit. For
        ' example, 0 gives "0" and 12345 gives "12345"; digits beyond the placeholders still show.
        Me.txt08メーカーFrom.Text = Format(CLng(dr("CD")), "####0")
        ' ToString turns a DBNull name into an empty string rather than throwing.
        Me.lbl08メーカーNmFrom.Text = dr("NM").ToString
        ' Focus leaves the list the same way as after a close, so keyboard entry continues at the
        ' next field.
        Me.SelectNextControl(txt08メーカーFrom, True, True, True, True)

    End Sub

    ''' <summary>
    ''' Widens from the To code box, mirroring the From list.
    ''' </summary>
    Private Sub cbo08メーカー_T_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo08メーカー_T.DropDown

        With cbo08メーカー_T
            intSaveMakerLeft = .Left
            intSaveMakerSize = .Width
            ' For example, with the list at Left 200, the To code box at Left 120 and Width 150,
            ' the new bounds are Left 120 and Width 230.
            .SetBounds(txt08メーカーTo.Left, .Top, intSaveMakerLeft - txt08メーカーTo.Left + .Width, .Height)
            .MaxDropDownItems = 10
        End With
    End Sub

    Private Sub cbo08メーカー_T_DropDownClosed(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo08メーカー_T.DropDownClosed

        With cbo08メーカー_T
            ' Restores whatever the last maker DropDown saved, whether it was the From or the To
            ' list.
            .SetBounds(intSaveMakerLeft, .Top, intSaveMakerSize, .Height)
            .Refresh()
        End With

        Me.SelectNextControl(txt08メーカーTo, True, True, True, True)

    End Sub

    Private Sub cbo08メーカー_T_SelectionChangeCommited(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo08メーカー_T.SelectionChangeCommitted

        Dim dr As DataRow

        ' As in the From handler, SelectedIndex is used directly as the row number in gdtbMaker.
        dr = gdtbMaker.Rows(cbo08メーカー_T.SelectedIndex)
        With cbo08メーカー_T
            .SetBounds(intSaveMakerLeft, .Top, intSaveMakerSize, .Height)
            .Refresh()
        End With

        ' CInt limits the code to the Integer range, so a CD above 2,147,483,647 throws
        ' OverflowException here.
        Me.txt08メーカーTo.Text = Format(CInt(dr("CD")), "####0")
        Me.lbl08メーカーNmTo.Text = dr("NM").ToString
        Me.SelectNextControl(txt08メーカーTo, True, True, True, True)

    End Sub

    ''' <summary>
    ''' Same binding as the maker lists, for gdtbSiire; the From and To supplier lists likewise
    ''' share one position.
    ''' </summary>
    Private Sub subCbo07仕入_FT_Set()
        With cbo07仕入_F
            .DataSource = gdtbSiire
            .DisplayMember = "NM"
        End With
        With cbo07仕入_T
            .DataSource = gdtbSiire
            .DisplayMember = "NM"
        End With
    End Sub
    ''' <summary>
    ''' Saves into intSaveSiireLeft and intSaveSiireSize, which the From and To supplier lists
    ''' share.
    ''' </summary>
    Private Sub cbo07仕入_F_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo07仕入_F.DropDown

        With cbo07仕入_F
            intSaveSiireLeft = .Left
            intSaveSiireSize = .Width
            ' Same widening as the maker list: from the supplier code box to the list's own right
            ' edge.
            .SetBounds(txt07仕入From.Left, .Top, intSaveSiireLeft - txt07仕入From.Left + .Width, .Height)
            .MaxDropDownItems = 10
        End With
    End Sub

    ''' <summary>
    ''' Restores the bounds saved by the last supplier DropDown, then moves on from the code box.
    ''' </summary>
    Private Sub cbo07仕入_F_DropDownClose(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo07仕入_F.DropDownClosed


        With cbo07仕入_F
            .SetBounds(intSaveSiireLeft, .Top, intSaveSiireSize, .Height)
            .Refresh()
        End With

        Me.SelectNextControl(txt07仕入From, True, True, True, True)

    End Sub

    ''' <summary>
    ''' Follows the same steps as the maker commit: row by SelectedIndex, bounds restore, code and
    ''' name, then focus.
    ''' </summary>
    Private Sub cbo07仕入_F_SelectionChangeCommited(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo07仕入_F.SelectionChangeCommitted
        Dim dr As DataRow

        ' The row index must match the list order, as with the maker list.
        dr = gdtbSiire.Rows(cbo07仕入_F.SelectedIndex)

        With cbo07仕入_F
            .SetBounds(intSaveSiireLeft, .Top, intSaveSiireSize, .Height)
            .Refresh()
        End With

        ' #####0 gives the same text as ####0 for whole numbers, because the extra placeholder
        ' neither pads nor cuts; 42 shows as "42".
        Me.txt07仕入From.Text = Format(CLng(dr("CD")), "#####0")
        Me.lbl07仕入NmFrom.Text = dr("NM").ToString
        Me.SelectNextControl(txt07仕入From, True, True, True, True)

    End Sub

    Private Sub cbo07仕入_T_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo07仕入_T.DropDown
        With cbo07仕入_T
            intSaveSiireLeft = .Left
            intSaveSiireSize = .Width
            .SetBounds(txt07仕入To.Left, .Top, intSaveSiireLeft - txt07仕入To.Left + .Width, .Height)
            .MaxDropDownItems = 10
        End With
    End Sub

    Private Sub cbo07仕入_T_DropDownClosed(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo07仕入_T.DropDownClosed

        With cbo07仕入_T
            .SetBounds(intSaveSiireLeft, .Top, intSaveSiireSize, .Height)
            .Refresh()
        End With

        Me.SelectNextControl(txt07仕入To, True, True, True, True)

    End Sub

    Private Sub cbo07仕入_T_SelectionChangeCommited(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo07仕入_T.SelectionChangeCommitted

        Dim dr As DataRow

        ' The row number equals SelectedIndex, as in the other commit handlers.
        dr = gdtbSiire.Rows(cbo07仕入_T.SelectedIndex)

        With cbo07仕入_T
            .SetBounds(intSaveSiireLeft, .Top, intSaveSiireSize, .Height)
            .Refresh()
        End With

        ' CInt again bounds the supplier code to the Integer range before formatting.
        Me.txt07仕入To.Text = Format(CInt(dr("CD")), "#####0")
        Me.lbl07仕入NmTo.Text = dr("NM").ToString
        Me.SelectNextControl(txt07仕入To, True, True, True, True)

    End Sub

    ''' <summary>
    ''' Binds gdtbBunri to both 分類 lists; From and To share one position, as with the other pairs.
    ''' </summary>
    Private Sub subCbo05分類_FT_Set()
        With cbo05分類_F
            .DataSource = gdtbBunri
            .DisplayMember = "NM"
        End With
        With cbo05分類_T
            .DataSource = gdtbBunri
            .DisplayMember = "NM"
        End With
    End Sub

    ''' <summary>
    ''' Restore values go to intSaveBunriLeft and intSaveBunriSize. Each list pair keeps its own
    ''' fields, so opening a maker list does not disturb these.
    ''' </summary>
    Private Sub cbo05分類_F_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo05分類_F.DropDown

        With cbo05分類_F
            intSaveBunriLeft = .Left
            intSaveBunriSize = .Width
            .SetBounds(txt05分類From.Left, .Top, intSaveBunriLeft - txt05分類From.Left + .Size.Width, .Height)
            .MaxDropDownItems = 10
        End With
    End Sub

    ''' <summary>
    ''' Restores from intSaveBunriLeft and intSaveBunriSize, then moves past the From code box.
    ''' </summary>
    Private Sub cbo05分類_F_DropDownClose(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo05分類_F.DropDownClosed

        With cbo05分類_F
            .SetBounds(intSaveBunriLeft, .Top, intSaveBunriSize, .Height)
            .Refresh()
        End With

        Me.SelectNextControl(txt05分類From, True, True, True, True)

    End Sub

    Private Sub cbo05分類_F_SelectionChangeCommited(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo05分類_F.SelectionChangeCommitted

        Dim dr As DataRow

        ' The row index must match the list order, as with the maker list.
        dr = gdtbBunri.Rows(cbo05分類_F.SelectedIndex)
        With cbo05分類_F
            .SetBounds(intSaveBunriLeft, .Top, intSaveBunriSize, .Height)
            .Refresh()
        End With

        ' The From code goes through CLng, so any Long CD formats here.
        Me.txt05分類From.Text = Format(CLng(dr("CD")), "####0")
        Me.lbl05分類NmFrom.Text = dr("NM").ToString
        Me.SelectNextControl(txt05分類From, True, True, True, True)

    End Sub

    Private Sub cbo05分類_T_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo05分類_T.DropDown
        With cbo05分類_T
            intSaveBunriLeft = .Left
            intSaveBunriSize = .Width
            .SetBounds(txt05分類To.Left, .Top, intSaveBunriLeft - txt05分類To.Left + .Size.Width, .Height)
            .MaxDropDownItems = 10
        End With
    End Sub

    Private Sub cbo05分類_T_DropDownClosed(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo05分類_T.DropDownClosed

        With cbo05分類_T
            .SetBounds(intSaveBunriLeft, .Top, intSaveBunriSize, .Height)
            .Refresh()
        End With

        Me.SelectNextControl(txt05分類To, True, True, True, True)

    End Sub

    ''' <summary>
    ''' The To side formats CD through CInt, as the other To commit handlers do.
    ''' </summary>
    Private Sub cbo05分類_T_SelectionChangeCommited(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo05分類_T.SelectionChangeCommitted
        Dim dr As DataRow

        dr = gdtbBunri.Rows(cbo05分類_T.SelectedIndex)
        With cbo05分類_T
            .SetBounds(intSaveBunriLeft, .Top, intSaveBunriSize, .Height)
            .Refresh()
        End With

        ' Formatting goes through CInt, so a CD above 2,147,483,647 throws OverflowException.
        Me.txt05分類To.Text = Format(CInt(dr("CD")), "####0")
        Me.lbl05分類NmTo.Text = dr("NM").ToString
        Me.SelectNextControl(txt05分類To, True, True, True, True)

    End Sub
    ''' <summary>
    ''' Binds gdtbDbnri to both 大分類 lists with the same NM display.
    ''' </summary>
    Private Sub subCbo04大分類_FT_Set()
        With cbo04大分類_F
            .DataSource = gdtbDbnri
            .DisplayMember = "NM"
        End With
        With cbo04大分類_T
            .DataSource = gdtbDbnri
            .DisplayMember = "NM"
        End With
    End Sub

    ''' <summary>
    ''' Uses its own saved-bounds fields, intSaveDbnriLeft and intSaveDbnriSize.
    ''' </summary>
    Private Sub cbo04大分類_F_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo04大分類_F.DropDown

        With cbo04大分類_F
            intSaveDbnriLeft = .Left
            intSaveDbnriSize = .Width
            .SetBounds(txt04大分類From.Left, .Top, intSaveDbnriLeft - txt04大分類From.Left + .Size.Width, .Height)
            .MaxDropDownItems = 10
        End With
    End Sub

    ''' <summary>
    ''' Restores the 大分類 list from the values saved when it opened.
    ''' </summary>
    Private Sub cbo04大分類_F_DropDownClose(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo04大分類_F.DropDownClosed

        With cbo04大分類_F
            .SetBounds(intSaveDbnriLeft, .Top, intSaveDbnriSize, .Height)
            .Refresh()
        End With

        Me.SelectNextControl(txt04大分類From, True, True, True, True)

    End Sub

    ''' <summary>
    ''' Bounds are restored before the text is filled, so the list is back at its size before focus
    ''' moves on.
    ''' </summary>
    Private Sub cbo04大分類_F_SelectionChangeCommited(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo04大分類_F.SelectionChangeCommitted
        Dim dr As DataRow

        ' The row index must match the list order, as with the maker list.
        dr = gdtbDbnri.Rows(cbo04大分類_F.SelectedIndex)
        With cbo04大分類_F
            .SetBounds(intSaveDbnriLeft, .Top, intSaveDbnriSize, .Height)
            .Refresh()
        End With

        Me.txt04大分類From.Text = Format(CLng(dr("CD")), "####0")
        Me.lbl04大分類NmFrom.Text = dr("NM").ToString
        Me.SelectNextControl(txt04大分類From, True, True, True, True)

    End Sub

    Private Sub cbo04大分類_T_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo04大分類_T.DropDown

        With cbo04大分類_T
            intSaveDbnriLeft = .Left
            intSaveDbnriSize = .Width
            ' Widens from txt04大分類To; the saved fields are shared with the From list.
            .SetBounds(txt04大分類To.Left, .Top, intSaveDbnriLeft - txt04大分類To.Left + .Size.Width, .Height)
            .MaxDropDownItems = 10
        End With
    End Sub

    Private Sub cbo04大分類_T_DropDownClosed(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo04大分類_T.DropDownClosed

        With cbo04大分類_T
            .SetBounds(intSaveDbnriLeft, .Top, intSaveDbnriSize, .Height)
            .Refresh()
        End With

        Me.SelectNextControl(txt04大分類To, True, True, True, True)

    End Sub

    Private Sub cbo04大分類_T_SelectionChangeCommited(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo04大分類_T.SelectionChangeCommitted


        Dim dr As DataRow

        ' Takes the row at SelectedIndex in gdtbDbnri; its CD and NM feed the To text box and
        ' label.
        dr = gdtbDbnri.Rows(cbo04大分類_T.SelectedIndex)
        With cbo04大分類_T
            .SetBounds(intSaveDbnriLeft, .Top, intSaveDbnriSize, .Height)
            .Refresh()
        End With

        Me.txt04大分類To.Text = Format(CInt(dr("CD")), "####0")
        Me.lbl04大分類NmTo.Text = dr("NM").ToString
        Me.SelectNextControl(txt04大分類To, True, True, True, True)

    End Sub

    ''' <summary>
    ''' Binds gdtbTenpo to both 店舗 lists, showing NM.
    ''' </summary>
    Private Sub subCbo03店舗_FT_Set()
        With cbo03店舗_F
            .DataSource = gdtbTenpo
            .DisplayMember = "NM"
        End With
        With cbo03店舗_T
            .DataSource = gdtbTenpo
            .DisplayMember = "NM"
        End With
    End Sub

    ''' <summary>
    ''' Same widening as the other lists, measured from txt03店舗From.
    ''' </summary>
    Private Sub cbo03店舗_F_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo03店舗_F.DropDown

        With cbo03店舗_F
            intSaveTenpoLeft = .Left
            intSaveTenpoSize = .Width
            .SetBounds(txt03店舗From.Left, .Top, intSaveTenpoLeft - txt03店舗From.Left + .Width, .Height)
            .MaxDropDownItems = 10
        End With
    End Sub

    ''' <summary>
    ''' Restores the store list bounds from intSaveTenpoLeft and intSaveTenpoSize.
    ''' </summary>
    Private Sub cbo03店舗_F_DropDownClose(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo03店舗_F.DropDownClosed

        With cbo03店舗_F
            .SetBounds(intSaveTenpoLeft, .Top, intSaveTenpoSize, .Height)
            .Refresh()
        End With

        Me.SelectNextControl(txt03店舗From, True, True, True, True)

    End Sub

    Private Sub cbo03店舗_F_SelectionChangeCommited(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo03店舗_F.SelectionChangeCommitted

        Dim dr As DataRow

        ' The row index must match the list order, as with the maker list.
        dr = gdtbTenpo.Rows(cbo03店舗_F.SelectedIndex)

        With cbo03店舗_F
            .SetBounds(intSaveTenpoLeft, .Top, intSaveTenpoSize, .Height)
            .Refresh()
        End With

        ' The chosen code goes into txt03店舗From as plain digits, so 7 becomes "7".
        Me.txt03店舗From.Text = Format(CLng(dr("CD")), "####0")
        Me.lbl03店舗NmFrom.Text = dr("NM").ToString
        Me.SelectNextControl(txt03店舗From, True, True, True, True)

    End Sub

    ''' <summary>
    ''' Widens from txt03店舗To using the shared store fields.
    ''' </summary>
    Private Sub cbo03店舗_T_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo03店舗_T.DropDown

        With cbo03店舗_T
            intSaveTenpoLeft = .Left
            intSaveTenpoSize = .Width
            .SetBounds(txt03店舗To.Left, .Top, intSaveTenpoLeft - txt03店舗To.Left + .Width, .Height)
            .MaxDropDownItems = 10
        End With
    End Sub

    ''' <summary>
    ''' Puts the list back and moves focus past txt03店舗To.
    ''' </summary>
    Private Sub cbo03店舗_T_DropDownClosed(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo03店舗_T.DropDownClosed

        With cbo03店舗_T
            .SetBounds(intSaveTenpoLeft, .Top, intSaveTenpoSize, .Height)
            .Refresh()
        End With

        Me.SelectNextControl(txt03店舗To, True, True, True, True)

    End Sub

    ''' <summary>
    ''' Same row lookup, bounds restore and focus move as the From side; the code is formatted
    ''' through CInt.
    ''' </summary>
    Private Sub cbo03店舗_T_SelectionChangeCommited(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo03店舗_T.SelectionChangeCommitted

        Dim dr As DataRow

        dr = gdtbTenpo.Rows(cbo03店舗_T.SelectedIndex)
        With cbo03店舗_T
            .SetBounds(intSaveTenpoLeft, .Top, intSaveTenpoSize, .Height)
            .Refresh()
        End With

        Me.txt03店舗To.Text = Format(CInt(dr("CD")), "####0")
        Me.lbl03店舗NmTo.Text = dr("NM").ToString
        ' Focus moves from txt03店舗To to the next tab stop, ending the selection.
        Me.SelectNextControl(txt03店舗To, True, True, True, True)

    End Sub

End Class
