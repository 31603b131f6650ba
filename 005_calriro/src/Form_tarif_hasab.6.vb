' Drives a form over a five-level account hierarchy (code_g, code_k, code_m, code_t, code_t2),
' with one tab per level: TabItem1, TabItem2, TabItem3, TabItem5 and TabItem22. Entering a grid
' row copies it into the editor fields, and typing in the search boxes rebuilds a code or name
' filter and reloads the active tab's list. reset_k checks the parent choice before a new entry,
' and sabt_g updates an existing top-level account. code_hasab loads per-level digit widths into
' shared fields before code_hasabDeh packs the level codes into one number. Option Compare Text
' makes string comparisons here case-insensitive, including the tab-name tests.
Option Compare Text
Imports System.Data.SqlClient
Partial Public Class Form_tarif_hasab
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Cells 0, 1, 2, 6 and 3 go to TextBoxX1, TextBoxX2, TextBoxX14, TextBoxX13 and ComboBoxEx3,
    ''' and CheckBoxX7 is checked when cell 5 is nonzero; Val gives 0 for blank or non-numeric text.
    ''' Any exception is swallowed, so a failure partway leaves the earlier fields updated and the
    ''' rest as they were.
    ''' </summary>
    Private Sub DataGridView4_CellEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView4.CellEnter
        Try
            DataGridView4.CurrentRow.Selected = True
            TextBoxX1.Text = Trim(DataGridView4.CurrentRow.Cells(0).Value.ToString)
            TextBoxX2.Text = Trim(DataGridView4.CurrentRow.Cells(1).Value.ToString)
            TextBoxX14.Text = Trim(DataGridView4.CurrentRow.Cells(2).Value.ToString)
            TextBoxX13.Text = Trim(DataGridView4.CurrentRow.Cells(6).Value.ToString)
            ComboBoxEx3.Text = Trim(DataGridView4.CurrentRow.Cells(3).Value.ToString)
            CheckBoxX7.Checked = Val(DataGridView4.CurrentRow.Cells(5).Value) <> 0
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Uses the same mapping as DataGridView4_CellEnter, and both grids write to the same editor
    ''' fields, so the grid entered last decides their contents.
    ''' </summary>
    Private Sub DataGridView5_CellEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView5.CellEnter
        Try
            DataGridView5.CurrentRow.Selected = True
            TextBoxX1.Text = Trim(DataGridView5.CurrentRow.Cells(0).Value.ToString)
            TextBoxX2.Text = Trim(DataGridView5.CurrentRow.Cells(1).Value.ToString)
            TextBoxX14.Text = Trim(DataGridView5.CurrentRow.Cells(2).Value.ToString)
            TextBoxX13.Text = Trim(DataGridView5.CurrentRow.Cells(6).Value.ToString)
            ComboBoxEx3.Text = Trim(DataGridView5.CurrentRow.Cells(3).Value.ToString)
            CheckBoxX7.Checked = Val(DataGridView5.CurrentRow.Cells(5).Value) <> 0
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Rebuilds the code filter s1 for the active tab, then reloads that tab's list. On deeper tabs
    ''' the fragment pins every parent level to the selected code_g, code_k, code_m and code_t, and
    ''' it substring-matches only the tab's own code.
    ''' </summary>
    Private Sub TextBoxX6_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxX6.TextChanged
        ' Blank text clears s1. With non-blank text on a tab outside these five, s1 keeps its
        ' earlier value.
        If Trim(TextBoxX6.Text) = "" Then
            s1 = ""
        Else
            If TabControl1.SelectedTab.Name = "TabItem1" Then
                ' Val turns the typed text into a number, so "12a" searches for 12 and letters
                ' alone search for 0. For example, on TabItem3 with code_g 2 and code_k 5, typing
                ' 3 yields and code_g = '2' and code_k = '5' and code_m like '%3%'.
                s1 = " and code_g like '%" & Val(TextBoxX6.Text) & "%' "
            End If
            If TabControl1.SelectedTab.Name = "TabItem2" Then
                s1 = " and code_g = '" & code_g & "' and code_k like '%" & Val(TextBoxX6.Text) & "%'  "
            End If
            If TabControl1.SelectedTab.Name = "TabItem3" Then
                s1 = " and code_g = '" & code_g & "' and code_k = '" & code_k & "'  and code_m like '%" & Val(TextBoxX6.Text) & "%'  "
            End If
            If TabControl1.SelectedTab.Name = "TabItem5" Then
                s1 = " and code_g = '" & code_g & "' and code_k = '" & code_k & "' and code_m = '" & code_m & "'  and code_t like '%" & Val(TextBoxX6.Text) & "%'  "
            End If
            If TabControl1.SelectedTab.Name = "TabItem22" Then
                s1 = " and code_g = '" & code_g & "' and code_k = '" & code_k & "' and code_m = '" & code_m & "' and code_t = '" & code_t & "'  and code_t2 like '%" & Val(TextBoxX6.Text) & "%'  "
            End If
        End If
        If TabControl1.SelectedTab.Name = "TabItem1" Then
            db_goroh_show()
        End If
        If TabControl1.SelectedTab.Name = "TabItem2" Then
            db_kol_show()
        End If

        If TabControl1.SelectedTab.Name = "TabItem3" Then
            db_moein_show()
        End If
        If TabControl1.SelectedTab.Name = "TabItem5" Then
            db_tafsli_show()
        End If
        If TabControl1.SelectedTab.Name = "TabItem22" Then
            db_tafsli2_show()
        End If
        ' The editor code is cleared after every reload, so it no longer shows a code from the
        ' previous list.
        TextBoxX1.Clear()
    End Sub

    ''' <summary>
    ''' The name filter s2 is kept apart from s1, so code and name filters can apply together.
    ''' Unlike s1, it does not restrict the parent codes.
    ''' </summary>
    Private Sub TextBoxX5_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxX5.TextChanged
        If Trim(TextBoxX5.Text) = "" Then
            s2 = ""
        Else
            If TabControl1.SelectedTab.Name = "TabItem1" Then
                ' Single quotes in the name are doubled before it goes inside the N'...' Unicode
                ' literal. The whole condition is passed through ClsFunction.toPersianSQL before "
                ' and " is prefixed.
                s2 = " and " & ClsFunction.toPersianSQL("name_g like N'%" & Replace(Trim(TextBoxX5.Text), "'", "''") & "%' ")
            End If
            If TabControl1.SelectedTab.Name = "TabItem2" Then
                s2 = " and " & ClsFunction.toPersianSQL("name_k like N'%" & Replace(Trim(TextBoxX5.Text), "'", "''") & "%' ")
            End If
            If TabControl1.SelectedTab.Name = "TabItem3" Then
                s2 = " and " & ClsFunction.toPersianSQL("name_m like N'%" & Replace(Trim(TextBoxX5.Text), "'", "''") & "%' ")
            End If
            If TabControl1.SelectedTab.Name = "TabItem5" Then
                s2 = " and " & ClsFunction.toPersianSQL("name_t like N'%" & Replace(Trim(TextBoxX5.Text), "'", "''") & "%' ")
            End If
            If TabControl1.SelectedTab.Name = "TabItem22" Then
                s2 = " and " & ClsFunction.toPersianSQL("name_t2 like N'%" & Replace(Trim(TextBoxX5.Text), "'", "''") & "%' ")
            End If
        End If
        If TabControl1.SelectedTab.Name = "TabItem1" Then
            db_goroh_show()
        End If
        If TabControl1.SelectedTab.Name = "TabItem2" Then
            db_kol_show()
        End If
        If TabControl1.SelectedTab.Name = "TabItem3" Then
            db_moein_show()
        End If
        If TabControl1.SelectedTab.Name = "TabItem5" Then
            db_tafsli_show()
        End If
        If TabControl1.SelectedTab.Name = "TabItem22" Then
            db_tafsli2_show()
        End If
        TextBoxX1.Clear()
    End Sub

    ''' <summary>
    ''' Prepares a new entry on the active tab once the parent levels are chosen. code_g and code_k
    ''' must be at least 1, code_m and code_t must only be non-negative, and the parent's text box
    ''' must not be blank. When a check fails, it shows an error asking for the parent account and
    ''' returns before the length rules and the CheckBox1 reset run.
    ''' </summary>
    Private Sub reset_k()
        If TabControl1.SelectedTab.Name = "TabItem1" Then
            reset_groh()
        End If
        If TabControl1.SelectedTab.Name = "TabItem2" Then
            If code_g < 1 Or Trim(TextBoxX4.Text) = "" Then
                Pmsgbox.ShowMessage(1, "لطفا حساب والد را انتخاب نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If
            reset_kol()
        End If
        If TabControl1.SelectedTab.Name = "TabItem3" Then
            If code_g < 1 Or code_k < 1 Or Trim(TextBoxX9.Text) = "" Then
                Pmsgbox.ShowMessage(1, "لطفا حساب والد را انتخاب نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If
            reset_moein()
        End If
        If TabControl1.SelectedTab.Name = "TabItem5" Then
            If code_g < 1 Or code_k < 1 Or code_m < 0 Or Trim(TextBoxX8.Text) = "" Then
                Pmsgbox.ShowMessage(1, "لطفا حساب والد را انتخاب نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If
            reset_tafsili()
        End If
        If TabControl1.SelectedTab.Name = "TabItem22" Then
            If code_g < 1 Or code_k < 1 Or code_m < 0 Or code_t < 0 Or Trim(TextBoxX12.Text) = "" Then
                Pmsgbox.ShowMessage(1, "لطفا حساب والد را انتخاب نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If
            reset_tafsili2()
        End If
        ' The TextBoxX14 length limit changes only when set_data.salmali is at least 1399 and
        ' NoeMali is 1, or NoeMali is 0 with SystemB on. Even then it changes only for code_g 7 or
        ' 8; in every other case the previous limit stays.
        If set_data.salmali >= 1399 And (set_narmafzar.NoeMali = 1 Or (set_narmafzar.NoeMali = 0 And set_narmafzar.SystemB = True)) Then
            ' This block uses the tab index, not the tab name. On index 1 it compares
            ' Val(TextBoxX1.Text), while later indexes compare code_k. For example, on index 2
            ' with code_g 8 the limit becomes 3 for code_k 5 and 6 for code_k 2.
            If TabControl1.SelectedTabIndex = 1 Then
                If code_g = 7 Then
                    TextBoxX14.MaxLength = 6
                End If
                If code_g = 8 And Val(TextBoxX1.Text) < 4 Then
                    TextBoxX14.MaxLength = 6
                End If
                If code_g = 8 And Val(TextBoxX1.Text) > 3 Then
                    TextBoxX14.MaxLength = 1
                End If

            End If
            If TabControl1.SelectedTabIndex = 2 Then
                If code_g = 7 Then
                    TextBoxX14.MaxLength = 6
                End If
                If code_g = 8 And code_k < 4 Then
                    TextBoxX14.MaxLength = 6
                End If
                If code_g = 8 And code_k > 3 Then
                    TextBoxX14.MaxLength = 3
                End If
            End If
            If TabControl1.SelectedTabIndex = 3 Then
                If code_g = 7 Then
                    TextBoxX14.MaxLength = 6
                End If
                If code_g = 8 And code_k < 4 Then
                    TextBoxX14.MaxLength = 6
                End If
                If code_g = 8 And code_k > 3 Then
                    TextBoxX14.MaxLength = 5
                End If
            End If

            If TabControl1.SelectedTabIndex = 4 Then
                If code_g = 7 Then
                    TextBoxX14.MaxLength = 6
                End If
                If code_g = 8 And code_k < 4 Then
                    TextBoxX14.MaxLength = 6
                End If
                If code_g = 8 And code_k > 3 Then
                    TextBoxX14.MaxLength = 12
                End If
            End If
        End If

        CheckBox1.Checked = False
    End Sub

    Private Sub NewToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewToolStripButton.Click
        ' The New button goes through reset_k, so the parent checks apply before any level's
        ' reset.
        reset_k()

    End Sub


    ''' <summary>
    ''' Saves only sharh and DateSabt of an existing top-level account and never inserts. A code
    ''' with no row in the set_data scope is rejected.
    ''' </summary>
    Private Sub sabt_g()

        If Trim(TextBoxX1.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا کد حساب را وارد نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBoxX1.Focus()
            Exit Sub
        End If
        ' The existence check uses the same scope (salmali, code_a, code_sh, code_b, code_da,
        ' code_dy) as the update, so the row found is the row changed. Quotes in the typed code
        ' are doubled because the code is concatenated into the text.
        dtab = objDbfunctions.FunQry("SELECT code_g from goroh_hasab  where code_g ='" & Replace(Trim(TextBoxX1.Text), "'", "''") & "' and (salmali=" & Trim(set_data.id_salmali) & " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "') ", ClsFunction.DataType.DataTable)
        If dtab.Rows.Count < 1 Then
            Pmsgbox.ShowMessage(1, "کد حساب " & TextBoxX1.Text & " موجود نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBoxX1.Focus()
            Exit Sub
        End If

        If Pmsgbox.ShowMessage(1, "آیا اطلاعات فوق ثبت شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = DialogResult.Yes Then
            Dim com As New SqlCommand
            com.Connection = ClsFunction.setcon()
            ' The edited values and code_g are passed as parameters. The set_data scope values are
            ' concatenated into the command text.
            com.CommandText = " update goroh_hasab set " _
                      & "sharh=@sharh,DateSabt=@DateSabt" _
                      & " where code_g=@code_g and salmali=" & Trim(set_data.id_salmali) & " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'"
            com.CommandType = CommandType.Text
            com.Parameters.AddWithValue("@sharh", Trim(TextBoxX13.Text))
            com.Parameters.AddWithValue("@DateSabt", set_data.date_roze)
            com.Parameters.AddWithValue("@code_g", TextBoxX1.Text)
            com.ExecuteNonQuery()
            ' reset_groh runs only after a confirmed update, so answering No keeps the entered
            ' values.
            reset_groh()
        End If
    End Sub


    ''' <summary>
    ''' Reads the level widths from the first row of shercat; an empty table leaves TedadKol at 2
    ''' and the other widths at 3. NoeMali 3 then chooses code_hasabDeh and any other value chooses
    ''' code_hasabSh. The widths are shared fields, so a direct call to code_hasabDeh uses whatever
    ''' widths were loaded last.
    ''' </summary>
    Public Function code_hasab(ByVal code_g, ByVal code_k, ByVal code_m, ByVal code_t, ByVal code_t2) As String

        TedadKol = 2
        TedadMoein = 3
        TedadT1 = 3
        TedadT2 = 3
        TedadV2 = 3
        Dim dtab As New DataTable

        dtab = objDbfunctions.FunQry_sys("select TedadKol,TedadMoein,TedadT1,TedadT2,TedadV2 from shercat ", ClsFunction.DataType.DataTable)
        If dtab.Rows.Count > 0 Then
            ' Val turns a blank or non-numeric cell into 0, and a width of 0 gives that level no
            ' digits of its own.
            TedadKol = Val(dtab.Rows(0)(0).ToString)
            TedadMoein = Val(dtab.Rows(0)(1).ToString)
            TedadT1 = Val(dtab.Rows(0)(2).ToString)
            TedadT2 = Val(dtab.Rows(0)(3).ToString)
            TedadV2 = Val(dtab.Rows(0)(4).ToString)

        End If
        If set_narmafzar.NoeMali = 3 Then
            Return code_hasabDeh(code_g, code_k, code_m, code_t, code_t2)
        End If
        Return code_hasabSh(code_g, code_k, code_m, code_t, code_t2)
    End Function
    ''' <summary>
    ''' Packs the codes as decimal digits, shifting each level left by the total width of the levels
    ''' below it. Only the deepest unbroken run of nonzero codes from code_g down is used. So code_g
    ''' 0 or code_k 0 returns an empty string, and code_m 0 with code_t 4 drops to the two-level
    ''' form.
    ''' </summary>
    Public Function code_hasabDeh(ByVal code_g, ByVal code_k, ByVal code_m, ByVal code_t, ByVal code_t2) As String
        Dim strReturn As String = ""
        If code_g > 0 And code_k > 0 And code_m > 0 And code_t > 0 And code_t2 > 0 Then
            ' The ^ operator yields a Double, and its sum is converted to the returned string.
            strReturn = (10 ^ (TedadKol + TedadMoein + TedadT1 + TedadT2) * code_g) + (10 ^ (TedadMoein + TedadT1 + TedadT2) * code_k) + (10 ^ (TedadT1 + TedadT2) * code_m) + (10 ^ TedadT2 * code_t) + code_t2
        ElseIf code_g > 0 And code_k > 0 And code_m > 0 And code_t > 0 Then
            strReturn = (10 ^ (TedadKol + TedadMoein + TedadT1) * code_g) + (10 ^ (TedadMoein + TedadT1) * code_k) + (10 ^ (TedadT1) * code_m) + code_t
        ElseIf code_g > 0 And code_k > 0 And code_m > 0 Then
            ' With the default widths, code_g 1, code_k 2 and code_m 3 give 1×10^5 + 2×10^3 + 3 =
            ' 102003.
            strReturn = (10 ^ (TedadKol + TedadMoein) * code_g) + (10 ^ (TedadMoein) * code_k) + code_m
        ElseIf code_g > 0 And code_k > 0 Then
            ' A level code wider than its width carries into the parent's digits. With TedadKol 2,
            ' code_g 1 and code_k 150 give 100 + 150 = 250.
            strReturn = (10 ^ (TedadKol) * code_g) + code_k
        End If
        Return strReturn

    End Function


End Class
