' Filters and refreshes the list for each tab of a five-level account hierarchy, checks that a
' parent is chosen before a new entry starts, saves a description for an existing top-level group,
' and builds a numeric account code from the per-level codes. The two text-changed handlers put
' WHERE fragments into s1 (code) and s2 (name), then call the listing routine for the selected
' tab. On each deeper tab the fragment also fixes the parent codes held in code_g, code_k, code_m
' and code_t. code_hasab loads digit widths into the shared Tedad fields, and code_hasabDeh uses
' them.
Imports System.Data.SqlClient
Partial Public Class Form_tarif_hasab
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds the code filter s1 for the active tab and reloads that tab's list. s2 from the name
    ''' box is kept as it is, so the two filters combine.
    ''' </summary>
    Private Sub TextBoxX6_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxX6.TextChanged
        ' An empty box clears the code filter and skips straight to the reload, so the list shows
        ' all rows for the current parent.
        If Trim(TextBoxX6.Text) = "" Then
            s1 = "" : GoTo lbl_next
        End If

        ' Val turns the text into a number before the LIKE, so "12a" searches for '%12%' and
        ' non-numeric text like "abc" searches for '%0%'.
        If TabControl1.SelectedTab.Name = "TabItem1" Then
            s1 = " and code_g like '%" & Val(TextBoxX6.Text) & "%' "
        End If
        If TabControl1.SelectedTab.Name = "TabItem2" Then
            ' Deeper tabs add equality on every ancestor code, so the search stays inside the
            ' parent chosen on the earlier tabs.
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

' Both paths end here, so the active tab's list is refreshed after any change, including clearing.
lbl_next:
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

        ' TextBoxX1 is cleared after each filter change, so a code typed for entry does not stay
        ' beside a filtered list.
        TextBoxX1.Clear()
    End Sub

    ''' <summary>
    ''' Same flow as the code filter, but for the name column, stored in s2. Single quotes are
    ''' doubled before the text is put into the N'' Unicode literal.
    ''' </summary>
    Private Sub TextBoxX5_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxX5.TextChanged
        If Trim(TextBoxX5.Text) = "" Then
            s2 = "" : GoTo lbl_next
        End If

        If TabControl1.SelectedTab.Name = "TabItem1" Then
            ' The whole fragment goes through ClsFunction.toPersianSQL before it is appended after
            ' " and ".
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

lbl_next:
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
    ''' Prepares the form for a new entry on the active tab. Every tab except the first needs its
    ''' parent codes and the parent's text box to be filled. Otherwise it shows "please select the
    ''' parent account" and leaves early, which also skips the MaxLength and checkbox steps below.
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
            ' Here code_k and code_m only have to be non-negative, while the earlier tabs need
            ' them to be at least 1.
            If code_g < 1 Or code_k < 0 Or code_m < 0 Or Trim(TextBoxX8.Text) = "" Then
                Pmsgbox.ShowMessage(1, "لطفا حساب والد را انتخاب نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If
            reset_tafsili()
        End If

        If TabControl1.SelectedTab.Name = "TabItem22" Then
            If code_g < 1 Or code_k < 0 Or code_m < 0 Or code_t < 0 Or Trim(TextBoxX12.Text) = "" Then
                Pmsgbox.ShowMessage(1, "لطفا حساب والد را انتخاب نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If

            reset_tafsili2()
        End If

        ' The length limit on TextBoxX14 changes only when salsalmali() is at least 1399 and
        ' NoeMali is 1. In every other case it keeps its last value.
        If salsalmali() >= 1399 And NoeMali = 1 Then
            ' On index 1 the split uses the number in TextBoxX1 rather than code_k. On indexes 2
            ' to 4 it uses code_k. Example: index 2, code_g 8, code_k 5 gives MaxLength 3.
            If TabControl1.SelectedTabIndex = 1 Then
                If code_g = 7 Then TextBoxX14.MaxLength = 6
                If code_g = 8 And Val(TextBoxX1.Text) < 4 Then TextBoxX14.MaxLength = 6
                If code_g = 8 And Val(TextBoxX1.Text) > 3 Then TextBoxX14.MaxLength = 1
            End If
            If TabControl1.SelectedTabIndex = 2 Then
                If code_g = 7 Then TextBoxX14.MaxLength = 6
                If code_g = 8 And code_k < 4 Then TextBoxX14.MaxLength = 6
                If code_g = 8 And code_k > 3 Then TextBoxX14.MaxLength = 3
            End If
            If TabControl1.SelectedTabIndex = 3 Then
                If code_g = 7 Then TextBoxX14.MaxLength = 6
                If code_g = 8 And code_k < 4 Then TextBoxX14.MaxLength = 6
                If code_g = 8 And code_k > 3 Then TextBoxX14.MaxLength = 5
            End If
            If TabControl1.SelectedTabIndex = 4 Then
                If code_g = 7 Then TextBoxX14.MaxLength = 6
                If code_g = 8 And code_k < 4 Then TextBoxX14.MaxLength = 6
                If code_g = 8 And code_k > 3 Then TextBoxX14.MaxLength = 12
            End If
        End If
        ' Reached only if no parent check failed above.
        CheckBox1.Checked = False
    End Sub
    Private Sub NewToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewToolStripButton.Click
        reset_k()
    End Sub

    ''' <summary>
    ''' Saves only the description (sharh) and the save date for a group that already exists. It
    ''' does not insert. Both the existence check and the update are limited to the current salmali
    ''' and the code_a, code_sh, code_b, code_da and code_dy scope.
    ''' </summary>
    Private Sub sabt_g()

        If Trim(TextBoxX1.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا کد حساب را وارد نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBoxX1.Focus()
            Exit Sub
        End If
        dtab = objDbfunctions.FunQry("SELECT code_g from goroh_hasab  where code_g ='" & Replace(Trim(TextBoxX1.Text), "'", "''") & "' and (salmali=" & Trim(id_salmali) & " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "') ", ClsFunction.DataType.DataTable)
        ' No matching row stops the save with "account code ... does not exist" and puts focus
        ' back on the code box.
        If dtab.Rows.Count < 1 Then
            Pmsgbox.ShowMessage(1, "کد حساب " & TextBoxX1.Text & " موجود نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBoxX1.Focus()
            Exit Sub
        End If
        ' The update runs only if the user answers Yes. Afterwards reset_groh clears the group
        ' entry state.
        If Pmsgbox.ShowMessage(1, "آیا اطلاعات فوق ثبت شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.Yes Then
            Dim cmd As New SqlCommand
            cmd.Connection = ClsFunction.setcon()
            cmd.CommandText = " update goroh_hasab set sharh=@sharh,DateSabt=@DateSabt where code_g=@code_g and salmali=" & Trim(id_salmali) & " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'"
            cmd.CommandType = CommandType.Text
            cmd.Parameters.AddWithValue("@code_g", TextBoxX1.Text)
            cmd.Parameters.AddWithValue("@sharh", Trim(TextBoxX13.Text))
            cmd.Parameters.AddWithValue("@DateSabt", date_roze)
            cmd.ExecuteNonQuery()
            reset_groh()
        Else
            Exit Sub
        End If
    End Sub

    Public Function code_hasab(ByVal code_g, ByVal code_k, ByVal code_m, ByVal code_t, ByVal code_t2) As String

        ' Default digit widths per level. They are used when shercat returns no row, and they are
        ' also written to the shared fields that other routines read.
        TedadKol = 2
        TedadMoein = 3
        TedadT1 = 3
        TedadT2 = 3
        TedadV2 = 3

        Dim dt As New DataTable
        ' Only the first shercat row counts. Val turns an empty or non-numeric cell into 0, which
        ' would give that level zero width.
        dt = objDbfunctions.FunQry_sys("select TedadKol,TedadMoein,TedadT1,TedadT2,TedadV2 from shercat ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            TedadKol = CInt(Val(dt.Rows(0).Item(0).ToString))
            TedadMoein = CInt(Val(dt.Rows(0).Item(1).ToString))
            TedadT1 = CInt(Val(dt.Rows(0).Item(2).ToString))
            TedadT2 = CInt(Val(dt.Rows(0).Item(3).ToString))
            TedadV2 = CInt(Val(dt.Rows(0).Item(4).ToString))
        End If
        ' NoeMali 3 uses the layout below. Every other value goes to code_hasabSh.
        If NoeMali = 3 Then
            Return code_hasabDeh(code_g, code_k, code_m, code_t, code_t2)
        Else
            Return code_hasabSh(code_g, code_k, code_m, code_t, code_t2)
        End If
    End Function
    ''' <summary>
    ''' Joins the codes by place value. Each level is shifted left by the total digit width of the
    ''' levels below it. The deepest form applies where all needed codes are positive, so a zero at
    ''' one level drops that level and every level under it.
    ''' </summary>
    Public Function code_hasabDeh(ByVal code_g, ByVal code_k, ByVal code_m, ByVal code_t, ByVal code_t2) As String
        Dim Str_C As String = ""
        If code_g > 0 And code_k > 0 And code_m > 0 And code_t > 0 And code_t2 > 0 Then
            ' With the default widths (2, 3, 3, 3), g=1, k=2, m=3, t=4, t2=5 gives 100000000000 +
            ' 2000000000 + 3000000 + 4000 + 5 = 102003004005.
            Str_C = ((10 ^ (TedadKol + TedadMoein + TedadT1 + TedadT2)) * code_g) + ((10 ^ (TedadMoein + TedadT1 + TedadT2)) * code_k) + ((10 ^ (TedadT1 + TedadT2)) * code_m) + ((10 ^ TedadT2) * code_t) + code_t2

        ElseIf code_g > 0 And code_k > 0 And code_m > 0 And code_t > 0 Then
            Str_C = ((10 ^ (TedadKol + TedadMoein + TedadT1)) * code_g) + ((10 ^ (TedadMoein + TedadT1)) * code_k) + ((10 ^ TedadT1) * code_m) + code_t

        ElseIf code_g > 0 And code_k > 0 And code_m > 0 Then
            ' Defaults example: g=1, k=2, m=3 gives 10^5*1 + 10^3*2 + 3 = 102003.
            Str_C = ((10 ^ (TedadKol + TedadMoein)) * code_g) + ((10 ^ TedadMoein) * code_k) + code_m

        ElseIf code_g > 0 And code_k > 0 Then
            Str_C = ((10 ^ TedadKol) * code_g) + code_k

        Else

            ' If only code_g is positive, or code_g is not positive, the result is an empty
            ' string.
            Return Str_C
        End If
        Return Str_C
    End Function

End Class
