' Keeps a large set of Boolean fields in step with two checkboxes and mirrors the chosen state
' into column 1 of every row of DataGridView2. CheckBox1 acts only on the group of fields tied to
' the text label in the first cell of DataGridView1's current row. CheckBox4 acts on every field
' of every group at once through EntakhabHame. Neither path reads the fields back; they only copy
' the current Checked value into them, so running either handler twice in a row gives the same
' result. The toolbar buttons hand off to sabt, ne and del, or close the form. Option Compare Text
' makes every string comparison here, both the group labels and noe_form, use text comparison
' rather than binary comparison.
Option Compare Text

Partial Public Class Frm_tarif_karbar_mali
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Handles Click rather than CheckedChanged, which is left empty, so setting CheckBox1.Checked
    ''' from code does not run this; only a user click does. By the time Click fires, Checked
    ''' already holds the new state, so the branch taken is the state the user has just chosen.
    ''' </summary>
    Private Sub CheckBox1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox1.Click
        ' The two branches mirror each other group by group: each group's fields get False here
        ' and True in the Else, so toggling the box twice returns a group to where it started.
        If CheckBox1.Checked = False Then

            ' Group fields are touched only when DataGridView2 has rows, so with an empty grid the
            ' click changes no field.
            If DataGridView2.Rows.Count > 0 Then

                ' Each label test is a separate If, not ElseIf, but the labels are all different,
                ' so at most one group matches per click. Cells(0).Value is an Object, so the
                ' comparison is late bound and follows Option Compare Text. A label that matches
                ' none of these strings changes no field, yet column 1 is still rewritten below.
                If DataGridView1.CurrentRow.Cells(0).Value = "اطلاعات پایه" Then
                    a1 = False
                    a2 = False
                    a3 = False
                    a4 = False
                    a5 = False
                    a6 = False

                    a35 = False

                    a37 = False
                    bank = False
                    ' Deselecting the current row of DataGridView2 follows the field changes in
                    ' almost every group; the budget group below is the one exception.
                    DataGridView2.CurrentRow.Selected = False

                End If
                If DataGridView1.CurrentRow.Cells(0).Value = "ثبت بودجه" Then
                    a7 = False
                    a8 = False
                    ' When noe_form equals "dehyari" under text comparison, so also "DEHYARI", a7
                    ' and a8 are still cleared, but the current row of DataGridView2 stays
                    ' selected.
                    If noe_form <> "dehyari" Then
                        DataGridView2.CurrentRow.Selected = False
                    End If
                End If
                If DataGridView1.CurrentRow.Cells(0).Value = "ثبت اسناد" Then
                    a9 = False                              ' ثبت اسناد
                    a10 = False
                    a11 = False
                    a36 = False
                    DataGridView2.CurrentRow.Selected = False
                End If
                If DataGridView1.CurrentRow.Cells(0).Value = "کاربران" Then
                    a12 = False
                    a13 = False
                    DataGridView2.CurrentRow.Selected = False
                End If
                If DataGridView1.CurrentRow.Cells(0).Value = "امکانات" Then
                    a14 = False
                    a15 = False
                    a16 = False
                    DataGridView2.CurrentRow.Selected = False
                    gofl_shabake = False
                End If
                If DataGridView1.CurrentRow.Cells(0).Value = "عملیات اسناد" Then
                    a17 = False
                    a18 = False
                    a19 = False
                    a39 = False
                    a40 = False

                    DataGridView2.CurrentRow.Selected = False
                End If
                If DataGridView1.CurrentRow.Cells(0).Value = "گزارشات اسناد" Then
                    a20 = False
                    a21 = False
                    a22 = False

                    DataGridView2.CurrentRow.Selected = False
                End If
                If DataGridView1.CurrentRow.Cells(0).Value = "گزارشات بودجه" Then
                    a23 = False
                    a24 = False
                    a25 = False
                    ' a42 sits with a23 to a25, not next to a41, so grouping follows the label
                    ' tested here and not the number in the name.
                    a42 = False
                    DataGridView2.CurrentRow.Selected = False
                End If

                If DataGridView1.CurrentRow.Cells(0).Value = "گزارش دفاتر" Then
                    a26 = False
                    a27 = False
                    a28 = False
                    a29 = False
                    a30 = False
                    DataGridView2.CurrentRow.Selected = False
                End If
                If DataGridView1.CurrentRow.Cells(0).Value = "گزارش تراز آزمایشی" Then
                    a31 = False
                    a32 = False
                    a33 = False
                    a34 = False
                    ' taraz_hasab_v and taraz_j change together with a31 to a34 whenever this
                    ' label is toggled.
                    taraz_hasab_v = False
                    taraz_j = False
                    DataGridView2.CurrentRow.Selected = False
                End If
                If DataGridView1.CurrentRow.Cells(0).Value = "گزارش دسته چکها" Then
                    a38 = False
                    DataGridView2.CurrentRow.Selected = False
                End If
                If DataGridView1.CurrentRow.Cells(0).Value = "گزارش کاربران" Then
                    a41 = False
                    DataGridView2.CurrentRow.Selected = False
                End If

                ' This group holds eleven fields, the largest here, and all of them follow the box
                ' together.
                If DataGridView1.CurrentRow.Cells(0).Value = "دریافت" Then
                    daryaft = False
                    nage = False
                    vosol = False
                    odat = False
                    aval_sandog = False
                    aval_bank = False
                    aval_bargashti = False
                    sarrasid = False
                    asnad_daryafti = False
                    gozaresh_shora = False
                    asnad_batafkik = False
                    DataGridView2.CurrentRow.Selected = False
                End If
                If DataGridView1.CurrentRow.Cells(0).Value = "بازکردن قفل شبکه" Then
                    gofl_shabake = False
                    tavizcode = False
                    copycode = False
                    DataGridView2.CurrentRow.Selected = False
                End If
                If DataGridView1.CurrentRow.Cells(0).Value = "درآمد" Then
                    daramad = False
                    morordaramad = False
                    RizDaramad = False
                    fish = False
                    DataGridView2.CurrentRow.Selected = False
                End If

            End If
            For i = 0 To DataGridView2.Rows.Count - 1
                DataGridView2.Rows(i).Cells(1).Value = False
            Next
        Else

            If DataGridView2.Rows.Count > 0 Then

                If DataGridView1.CurrentRow.Cells(0).Value = "اطلاعات پایه" Then
                    a1 = True
                    a2 = True
                    a3 = True
                    a4 = True
                    a5 = True
                    a6 = True

                    a35 = True

                    a37 = True
                    bank = True
                    DataGridView2.CurrentRow.Selected = False

                End If
                If DataGridView1.CurrentRow.Cells(0).Value = "ثبت بودجه" Then
                    a7 = True
                    a8 = True
                    ' Same exception as the clearing branch: with noe_form equal to "dehyari" the
                    ' current row stays selected.
                    If noe_form <> "dehyari" Then
                        DataGridView2.CurrentRow.Selected = False
                    End If
                End If

                If DataGridView1.CurrentRow.Cells(0).Value = "ثبت اسناد" Then
                    a9 = True                              ' ثبت اسناد
                    a10 = True
                    a11 = True
                    a36 = True
                    DataGridView2.CurrentRow.Selected = False
                End If

                If DataGridView1.CurrentRow.Cells(0).Value = "کاربران" Then
                    a12 = True
                    a13 = True
                    DataGridView2.CurrentRow.Selected = False
                End If

                If DataGridView1.CurrentRow.Cells(0).Value = "امکانات" Then
                    a14 = True
                    a15 = True
                    a16 = True
                    DataGridView2.CurrentRow.Selected = False
                    gofl_shabake = True
                End If

                If DataGridView1.CurrentRow.Cells(0).Value = "عملیات اسناد" Then
                    a17 = True
                    a18 = True
                    a19 = True
                    a39 = True
                    a40 = True
                    DataGridView2.CurrentRow.Selected = False
                End If
                If DataGridView1.CurrentRow.Cells(0).Value = "گزارشات اسناد" Then
                    a20 = True
                    a21 = True
                    a22 = True
                    DataGridView2.CurrentRow.Selected = False
                End If
                If DataGridView1.CurrentRow.Cells(0).Value = "گزارشات بودجه" Then
                    a23 = True
                    a24 = True
                    a25 = True
                    a42 = True
                    DataGridView2.CurrentRow.Selected = False
                End If
                If DataGridView1.CurrentRow.Cells(0).Value = "گزارش دفاتر" Then
                    a26 = True
                    a27 = True
                    a28 = True
                    a29 = True
                    a30 = True
                    DataGridView2.CurrentRow.Selected = False
                End If
                If DataGridView1.CurrentRow.Cells(0).Value = "گزارش تراز آزمایشی" Then
                    a31 = True
                    a32 = True
                    a33 = True
                    a34 = True
                    taraz_hasab_v = True
                    taraz_j = True
                    DataGridView2.CurrentRow.Selected = False
                End If
                ' The checking branch sets a38 together with b = 11,
                ' the same pair that EntakhabHame sets.
                If DataGridView1.CurrentRow.Cells(0).Value = "گزارش دسته چکها" Then
                    a38 = True
                    DataGridView2.CurrentRow.Selected = False
                    b = 11
                End If
                If DataGridView1.CurrentRow.Cells(0).Value = "گزارش کاربران" Then
                    a41 = True
                    DataGridView2.CurrentRow.Selected = False
                End If

                If DataGridView1.CurrentRow.Cells(0).Value = "دریافت" Then
                    daryaft = True
                    nage = True
                    vosol = True
                    odat = True
                    aval_sandog = True
                    aval_bank = True
                    aval_bargashti = True
                    sarrasid = True
                    asnad_daryafti = True
                    gozaresh_shora = True
                    asnad_batafkik = True
                    DataGridView2.CurrentRow.Selected = False
                End If
                If DataGridView1.CurrentRow.Cells(0).Value = "بازکردن قفل شبکه" Then
                    gofl_shabake = True
                    tavizcode = True
                    copycode = True
                    DataGridView2.CurrentRow.Selected = False
                End If
                If DataGridView1.CurrentRow.Cells(0).Value = "درآمد" Then
                    daramad = True
                    morordaramad = True
                    fish = True
                    RizDaramad = True
                    DataGridView2.CurrentRow.Selected = False
                End If
                ' Writes True into column 1 of every row, not only the current one, so the grid
                ' shows the whole group as checked.
                For i = 0 To DataGridView2.Rows.Count - 1
                    DataGridView2.Rows(i).Cells(1).Value = True
                Next
            End If
        End If
    End Sub

    Private Sub Button3_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)

    End Sub

    ''' <summary>
    ''' The toolbar handlers below only delegate, so saving, starting a new entry and deleting live
    ''' in sabt, ne and del.
    ''' </summary>
    Private Sub SaveToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveToolStripButton.Click
        sabt()
    End Sub

    Private Sub NewToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewToolStripButton.Click
        Me.ne()
    End Sub

    Private Sub BindingNavigatorDeleteItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BindingNavigatorDeleteItem.Click
        del()
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Me.Close()
    End Sub

    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged

    End Sub
''' <summary>
''' Sets every field of every group that CheckBox1_Click handles to CheckBox4.Checked, so it covers
''' the union of all the groups. Unlike CheckBox1_Click, it does not change the selection in
''' DataGridView2, and it does not depend on which row of DataGridView1 is current.
''' </summary>
Private sub EntakhabHame()
If CheckBox4.Checked = False Then
            a1 = False
            a2 = False
            a3 = False
            a4 = False
            a5 = False
            a6 = False

            a35 = False

            a37 = False
            bank = False
            a7 = False
            a8 = False
            If noe_form <> "dehyari" Then
            End If
            a9 = False                              ' ثبت اسناد
            a10 = False
            a11 = False
            a36 = False
            a12 = False
            a13 = False
            a14 = False
            a15 = False
            a16 = False
            gofl_shabake = False
            a17 = False
            a18 = False
            a19 = False
            a39 = False
            a40 = False
            a20 = False
            a21 = False
            a22 = False
            a23 = False
            a24 = False
            a25 = False
            a42 = False
            a26 = False
            a27 = False
            a28 = False
            a29 = False
            a30 = False
            a31 = False
            a32 = False
            a33 = False
            a34 = False
            taraz_hasab_v = False
            taraz_j = False
            a38 = False
            a41 = False
            daryaft = False
            nage = False
            vosol = False
            odat = False
            aval_sandog = False
            aval_bank = False
            aval_bargashti = False
            sarrasid = False
            asnad_daryafti = False
            gozaresh_shora = False
            asnad_batafkik = False
            gofl_shabake = False
            tavizcode = False
            copycode = False
            daramad = False
            morordaramad = False
            RizDaramad = False
            fish = False

            ' Column 1 of every row in DataGridView2 is forced to the same value as the fields, so
            ' whatever group the grid is showing reads as fully cleared or fully set.
            If DataGridView2.Rows.Count > 0 Then
                For i = 0 To DataGridView2.Rows.Count - 1
                    DataGridView2.Rows(i).Cells(1).Value = False
                Next
            End If
        Else
            ' Same field list as the clearing branch, in the same order, with every value set to
            ' True.
            a1 = True
            a2 = True
            a3 = True
            a4 = True
            a5 = True
            a6 = True

            a35 = True

            a37 = True
            bank = True
            a7 = True
            a8 = True
            If noe_form <> "dehyari" Then
            End If
            a9 = True                              ' ثبت اسناد
            a10 = True
            a11 = True
            a36 = True
            a12 = True
            a13 = True
            a14 = True
            a15 = True
            a16 = True
            gofl_shabake = True
            a17 = True
            a18 = True
            a19 = True
            a39 = True
            a40 = True
            a20 = True
            a21 = True
            a22 = True
            a23 = True
            a24 = True
            a25 = True
            a42 = True
            a26 = True
            a27 = True
            a28 = True
            a29 = True
            a30 = True
            a31 = True
            a32 = True
            a33 = True
            a34 = True
            taraz_hasab_v = True
            taraz_j = True
            ' b is assigned only in this checking branch, matching the checking branch of
            ' CheckBox1_Click.
            a38 = True
            b = 11
            a41 = True
            daryaft = True
            nage = True
            vosol = True
            odat = True
            aval_sandog = True
            aval_bank = True
            aval_bargashti = True
            sarrasid = True
            asnad_daryafti = True
            gozaresh_shora = True
            asnad_batafkik = True
            gofl_shabake = True
            tavizcode = True
            copycode = True
            daramad = True
            morordaramad = True
            fish = True
            RizDaramad = True
            ' The grid is updated after all fields are set, so its column 1 agrees with the fields
            ' once the method returns.
            If DataGridView2.Rows.Count > 0 Then
                For i = 0 To DataGridView2.Rows.Count - 1
                    DataGridView2.Rows(i).Cells(1).Value = True
                Next
            End If
        End If
    End Sub

    ''' <summary>
    ''' A mouse click lands here with Checked already flipped, so EntakhabHame reads the new state.
    ''' </summary>
    Private Sub CheckBox4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox4.Click
        EntakhabHame()
    End Sub

    Private Sub CheckBox4_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CheckBox4.KeyUp
        ' Only the Space key triggers the update; other keys leave the fields alone. If Space also
        ' raises Click on this checkbox, the second call simply repeats the same assignments,
        ' because EntakhabHame only copies the current Checked value.
        If e.KeyCode = Keys.Space Then
            EntakhabHame()
        End If
    End Sub

End Class
