' Saves one project-operation line of a proposed budget. The entry fields are checked and the user
' confirms the save. The code then looks for an existing row with the same operation, unit, fiscal
' year and code set, and either inserts a new row or updates the match. The value of noe_filde
' picks which column groups are written, each group named by a prefix. "pi_" writes pi_, ms_, mt_
' and p_mt_. "ms_" writes ms_, mt_ and p_mt_. "p_mt_" writes mt_ and p_mt_. "mt_" writes only mt_.
' Option Compare Text makes every string comparison here case-insensitive, including the checks on
' noe_filde.
Option Compare Text

Imports System.Data.SqlClient

Partial Public Class Form_Budget_Pishnahadi_Hazine_Omrani1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Validates the entry, then writes it through one SqlCommand whose text and parameters are
    ''' built by whichever noe_filde branch matches. After a write that does not fail, it calls
    ''' dg_show2 to refresh the list and clears the entry fields for the next line.
    ''' </summary>
    Private Sub sabt_amaliat_proge()
        ' Nothing happens while ToolStripButton5 is disabled, so that button's enabled state also
        ' governs any other path that calls this method.
        If ToolStripButton5.Enabled = False Then
            Exit Sub
        End If
        ' The checks run in field order. The first one that fails shows its message, puts focus on
        ' that field and stops, so the user fixes one field at a time and nothing is saved.
        If Trim(t12.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا عملیات پروژه را انتخاب نمایید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Stop, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            t12.Focus()
            Exit Sub
        End If
        ' Val returns 0 for empty or non-numeric text, so a unit that is blank or not a number
        ' counts as not chosen. Text such as "7x" reads as 7 and passes.
        If Val(t14.Text) = 0 Then
            Pmsgbox.ShowMessage(1, "لطفا واحد عملیات پروژه را انتخاب نمایید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Stop, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            t14.Focus()
            Exit Sub
        End If
        ' The check runs Val on the raw text, before commas are removed. Val stops at the first
        ' comma, so "1,500" reads as 1 and passes, and the save later strips the comma and stores
        ' 1500. A value of "0" or ",5" is rejected.
        If Val(t16.Text) = 0 Then
            Pmsgbox.ShowMessage(1, "لطفا مقدار را وارد نمایید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Stop, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            t16.Focus()
            Exit Sub
        End If
        ' The unit cost is checked the same way as the quantity: it must read as non-zero, and
        ' grouping commas are removed only when the parameters are built.
        If Val(t17.Text) = 0 Then
            Pmsgbox.ShowMessage(1, "لطفا هزینه واحد را وارد  نمایید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Stop, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            t17.Focus()
            Exit Sub
        End If

        ' Holds the result of the lookup below. Only its row count is used, to choose between
        ' insert and update.
        Dim Dttempamaliat As New DataTable
        Dim answer As DialogResult
        ' Only a No answer stops the save. Any other result goes on to the database work.
        answer = Pmsgbox.ShowMessage(1, "آیا اطلاعات فوق ثبت شود؟", _
          "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        If answer = DialogResult.No Then Exit Sub
        ' One command serves the whole save. At most one noe_filde branch fills in its text and
        ' parameters, because the four prefixes are different whole strings.
        Dim cmd As New SqlClient.SqlCommand

        cmd.Connection = ClsFunction.setcon()
        ' The lookup matches on the prefixed operation and unit columns, so the columns compared
        ' depend on noe_filde. With "ms_", t12 = "5" and t14 = "3", the filter becomes
        ' ms_amaliat=N'5' and ms_vahed=N'3'. Fiscal year, code_a to code_dy from set_data, and
        ' code_g to code_t2 from this form complete the key.
        Dttempamaliat = objDbfunctions.FunQry("SELECT     pi_amaliat  " & _
                                              "FROM     budje_pishnahadi_hazineomrani_amaliatproge " & _
                                              "where " & noe_filde & "amaliat=N'" & Val(t12.Text) & "'" & _
                                              " and   " & noe_filde & "vahed=N'" & Val(t14.Text) & "'" & _
                                              " and  salmali=" & Trim(set_data.id_salmali) & _
                                              " and code_a='" & set_data.code_a & "' " & _
                                              " and code_sh='" & set_data.code_sh & "'" & _
                                              " and code_b='" & set_data.code_b & "'" & _
                                              " and code_da='" & set_data.code_da & "'" & _
                                              " and code_dy='" & set_data.code_dy & "'" & _
                                              " and code_g='" & code_g & "'" & _
                                              " and code_k='" & code_k & "'" & _
                                              " and code_m='" & code_m & "' " & _
                                              " and code_t='" & code_t & "'" & _
                                              " and code_t2='" & code_t2 & "'", ClsFunction.DataType.DataTable)
        ' For the "pi_" prefix, a new line is stored, or an existing one overwritten, with the
        ' same entry in all four column groups.
        If noe_filde = "pi_" Then
            If Dttempamaliat.Rows.Count < 1 Then
                ' This insert runs only when the lookup found no row. It writes the key columns
                ' plus every column group.
                cmd.CommandText = "insert into budje_pishnahadi_hazineomrani_amaliatproge( " & _
                                  "salmali, code_g, code_k, code_m, code_t, code_t2, code_a, code_sh, code_b, code_da, code_dy, " & _
                                   " pi_amaliat, pi_vahed, pi_magdar, pi_hazinevahed, pi_dalayel, " & _
                                   "ms_amaliat, ms_vahed, ms_magdar, ms_hazinevahed, ms_dalayel, " & _
                                   "mt_amaliat,  mt_vahed, mt_magdar, mt_hazinevahed, mt_dalayel, " & _
                                      "p_mt_amaliat,  p_mt_vahed, p_mt_magdar, p_mt_hazinevahed, p_mt_dalayel)" & _
                                   "values( @salmali, @code_g, @code_k, @code_m, @code_t, @code_t2, @code_a, @code_sh, @code_b, @code_da, @code_dy, " & _
                                   "@pi_amaliat, @pi_vahed, @pi_magdar, @pi_hazinevahed, @pi_dalayel, " & _
                                   "@ms_amaliat, @ms_vahed, @ms_magdar, @ms_hazinevahed, @ms_dalayel, " & _
                                   "@mt_amaliat,  @mt_vahed, @mt_magdar, @mt_hazinevahed, @mt_dalayel, " & _
                                      "@p_mt_amaliat,  @p_mt_vahed, @p_mt_magdar, @p_mt_hazinevahed, @p_mt_dalayel)"
                ' The key parameters are added only on the insert path, because the update text
                ' names no @salmali or code parameters and repeats the key as literal text
                ' instead. The fiscal year is trimmed here just as it is in the lookup filter.
                cmd.Parameters.AddWithValue("@salmali", Trim(set_data.id_salmali))
                cmd.Parameters.AddWithValue("@code_g", code_g)
                cmd.Parameters.AddWithValue("@code_k", code_k)
                cmd.Parameters.AddWithValue("@code_m", code_m)
                cmd.Parameters.AddWithValue("@code_t", code_t)
                cmd.Parameters.AddWithValue("@code_t2", code_t2)
                cmd.Parameters.AddWithValue("@code_a", set_data.code_a)
                cmd.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                cmd.Parameters.AddWithValue("@code_b", set_data.code_b)
                cmd.Parameters.AddWithValue("@code_da", set_data.code_da)
                cmd.Parameters.AddWithValue("@code_dy", set_data.code_dy)
            Else
                ' The update's where clause is built exactly like the lookup filter, so it hits
                ' the same rows the lookup counted. If several rows match, every one of them is
                ' overwritten.
                cmd.CommandText = " update budje_pishnahadi_hazineomrani_amaliatproge set  " & _
                                   "pi_amaliat=@pi_amaliat, pi_vahed=@pi_vahed, pi_magdar=@pi_magdar, pi_hazinevahed=@pi_hazinevahed, pi_dalayel=@pi_dalayel, " & _
                                    "ms_amaliat=@ms_amaliat, ms_vahed=@ms_vahed, ms_magdar=@ms_magdar, ms_hazinevahed=@ms_hazinevahed, ms_dalayel=@ms_dalayel, " & _
                                    "mt_amaliat=@mt_amaliat,  mt_vahed=@mt_vahed, mt_magdar=@mt_magdar, mt_hazinevahed=@mt_hazinevahed, mt_dalayel=@mt_dalayel    " & _
                                   ", p_mt_amaliat=@p_mt_amaliat,  p_mt_vahed=@p_mt_vahed, p_mt_magdar=@p_mt_magdar, p_mt_hazinevahed=@p_mt_hazinevahed, p_mt_dalayel=@p_mt_dalayel where " & noe_filde & _
                                              "amaliat=N'" & Val(t12.Text) & "'" & _
                                              " and   " & noe_filde & "vahed=N'" & Val(t14.Text) & "'" & _
                                              " and  salmali=" & Trim(set_data.id_salmali) & _
                                              " and code_a='" & set_data.code_a & "' " & _
                                              " and code_sh='" & set_data.code_sh & "'" & _
                                              " and code_b='" & set_data.code_b & "'" & _
                                              " and code_da='" & set_data.code_da & "'" & _
                                              " and code_dy='" & set_data.code_dy & "'" & _
                                              " and code_g='" & code_g & "'" & _
                                              " and code_k='" & code_k & "'" & _
                                              " and code_m='" & code_m & "' " & _
                                              " and code_t='" & code_t & "'" & _
                                              " and code_t2='" & code_t2 & "'"
                ' SqlCommand already defaults to CommandType.Text, so the insert path works
                ' without this line as well.
                cmd.CommandType = CommandType.Text
            End If
            ' These value parameters come after the If because the insert and the update share
            ' them. Commas are stripped before Val, so "1,250,000" is stored as 1250000. Val
            ' always gives a Double, so the numbers go to SQL as floating-point parameters.
            cmd.Parameters.AddWithValue("@pi_amaliat", Val(t12.Text))
            cmd.Parameters.AddWithValue("@pi_vahed", Val(t14.Text))
            cmd.Parameters.AddWithValue("@pi_magdar", Val(Replace(t16.Text, ",", "")))
            cmd.Parameters.AddWithValue("@pi_hazinevahed", Val(Replace(t17.Text, ",", "")))
            cmd.Parameters.AddWithValue("@pi_dalayel", Trim(t19.Text))

            ' The same five entry values are repeated for the ms_ group, so a row written at this
            ' level holds identical values in every group.
            cmd.Parameters.AddWithValue("@ms_amaliat", Val(t12.Text))
            cmd.Parameters.AddWithValue("@ms_vahed", Val(t14.Text))
            cmd.Parameters.AddWithValue("@ms_magdar", Val(Replace(t16.Text, ",", "")))
            cmd.Parameters.AddWithValue("@ms_hazinevahed", Val(Replace(t17.Text, ",", "")))
            cmd.Parameters.AddWithValue("@ms_dalayel", Trim(t19.Text))

            ' The mt_ group receives the same operation, unit, quantity, unit cost and notes as
            ' the pi_ group.
            cmd.Parameters.AddWithValue("@mt_amaliat", Val(t12.Text))
            cmd.Parameters.AddWithValue("@mt_vahed", Val(t14.Text))
            cmd.Parameters.AddWithValue("@mt_magdar", Val(Replace(t16.Text, ",", "")))
            cmd.Parameters.AddWithValue("@mt_hazinevahed", Val(Replace(t17.Text, ",", "")))
            cmd.Parameters.AddWithValue("@mt_dalayel", Trim(t19.Text))

            ' The p_mt_ group is filled last. After this, all twenty value parameters the "pi_"
            ' insert and update refer to have been added.
            cmd.Parameters.AddWithValue("@p_mt_amaliat", Val(t12.Text))
            cmd.Parameters.AddWithValue("@p_mt_vahed", Val(t14.Text))
            cmd.Parameters.AddWithValue("@p_mt_magdar", Val(Replace(t16.Text, ",", "")))
            cmd.Parameters.AddWithValue("@p_mt_hazinevahed", Val(Replace(t17.Text, ",", "")))
            cmd.Parameters.AddWithValue("@p_mt_dalayel", Trim(t19.Text))
            ' Any failure while writing is reported here and the method stops, so the entry fields
            ' keep their values.
            Try
                cmd.ExecuteNonQuery()
            Catch ex As Exception
                Pmsgbox.ShowMessage(1, ex.Message, "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Stop, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End Try
        End If

        ' The "ms_" branch follows the "pi_" pattern but leaves out the pi_ columns. A new row
        ' gets no pi_ values from this method, and an update leaves any stored pi_ values as they
        ' are.
        If noe_filde = "ms_" Then
            If Dttempamaliat.Rows.Count < 1 Then
                ' The insert covers the key columns and the ms_, mt_ and p_mt_ groups, so the
                ' entry is copied into the two groups after ms_.
                cmd.CommandText = "insert into budje_pishnahadi_hazineomrani_amaliatproge( " & _
                                  "salmali, code_g, code_k, code_m, code_t, code_t2, code_a, code_sh, code_b, code_da, code_dy, " & _
                                   " ms_amaliat, ms_vahed, ms_magdar, ms_hazinevahed, ms_dalayel, " & _
                                   "mt_amaliat,  mt_vahed, mt_magdar, mt_hazinevahed, mt_dalayel, " & _
                                      "p_mt_amaliat,  p_mt_vahed, p_mt_magdar, p_mt_hazinevahed, p_mt_dalayel)" & _
                                   "values( @salmali, @code_g, @code_k, @code_m, @code_t, @code_t2, @code_a, @code_sh, @code_b, @code_da, @code_dy, " & _
                                 "@ms_amaliat, @ms_vahed, @ms_magdar, @ms_hazinevahed, @ms_dalayel, " & _
                                   "@mt_amaliat,  @mt_vahed, @mt_magdar, @mt_hazinevahed, @mt_dalayel, " & _
                                      "@p_mt_amaliat,  @p_mt_vahed, @p_mt_magdar, @p_mt_hazinevahed, @p_mt_dalayel)"
                ' As in the "pi_" branch, only the insert needs the key values as parameters,
                ' because the update carries them as literal text in its where clause.
                cmd.Parameters.AddWithValue("@salmali", Trim(set_data.id_salmali))
                cmd.Parameters.AddWithValue("@code_g", code_g)
                cmd.Parameters.AddWithValue("@code_k", code_k)
                cmd.Parameters.AddWithValue("@code_m", code_m)
                cmd.Parameters.AddWithValue("@code_t", code_t)
                cmd.Parameters.AddWithValue("@code_t2", code_t2)
                cmd.Parameters.AddWithValue("@code_a", set_data.code_a)
                cmd.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                cmd.Parameters.AddWithValue("@code_b", set_data.code_b)
                cmd.Parameters.AddWithValue("@code_da", set_data.code_da)
                cmd.Parameters.AddWithValue("@code_dy", set_data.code_dy)
            Else
                ' The row is found by ms_amaliat and ms_vahed, and only the ms_, mt_ and p_mt_
                ' groups are overwritten.
                cmd.CommandText = " update budje_pishnahadi_hazineomrani_amaliatproge set  " & _
                                  " ms_amaliat=@ms_amaliat, ms_vahed=@ms_vahed, ms_magdar=@ms_magdar, ms_hazinevahed=@ms_hazinevahed, ms_dalayel=@ms_dalayel, " & _
                                   "mt_amaliat=@mt_amaliat,  mt_vahed=@mt_vahed, mt_magdar=@mt_magdar, mt_hazinevahed=@mt_hazinevahed, mt_dalayel=@mt_dalayel" & _
                                   ", p_mt_amaliat=@p_mt_amaliat,  p_mt_vahed=@p_mt_vahed, p_mt_magdar=@p_mt_magdar, p_mt_hazinevahed=@p_mt_hazinevahed, p_mt_dalayel=@p_mt_dalayel where " & noe_filde & _
                                              "amaliat=N'" & Val(t12.Text) & "'" & _
                                              " and   " & noe_filde & "vahed=N'" & Val(t14.Text) & "'" & _
                                              " and  salmali=" & Trim(set_data.id_salmali) & _
                                              " and code_a='" & set_data.code_a & "' " & _
                                              " and code_sh='" & set_data.code_sh & "'" & _
                                              " and code_b='" & set_data.code_b & "'" & _
                                              " and code_da='" & set_data.code_da & "'" & _
                                              " and code_dy='" & set_data.code_dy & "'" & _
                                              " and code_g='" & code_g & "'" & _
                                              " and code_k='" & code_k & "'" & _
                                              " and code_m='" & code_m & "' " & _
                                              " and code_t='" & code_t & "'" & _
                                              " and code_t2='" & code_t2 & "'"
                cmd.CommandType = CommandType.Text
            End If


            ' Values shared by the insert and the update, with commas stripped from quantity and
            ' unit cost just as in the "pi_" branch.
            cmd.Parameters.AddWithValue("@ms_amaliat", Val(t12.Text))
            cmd.Parameters.AddWithValue("@ms_vahed", Val(t14.Text))
            cmd.Parameters.AddWithValue("@ms_magdar", Val(Replace(t16.Text, ",", "")))
            cmd.Parameters.AddWithValue("@ms_hazinevahed", Val(Replace(t17.Text, ",", "")))
            cmd.Parameters.AddWithValue("@ms_dalayel", Trim(t19.Text))

            cmd.Parameters.AddWithValue("@mt_amaliat", Val(t12.Text))
            cmd.Parameters.AddWithValue("@mt_vahed", Val(t14.Text))
            cmd.Parameters.AddWithValue("@mt_magdar", Val(Replace(t16.Text, ",", "")))
            cmd.Parameters.AddWithValue("@mt_hazinevahed", Val(Replace(t17.Text, ",", "")))
            cmd.Parameters.AddWithValue("@mt_dalayel", Trim(t19.Text))

            cmd.Parameters.AddWithValue("@p_mt_amaliat", Val(t12.Text))
            cmd.Parameters.AddWithValue("@p_mt_vahed", Val(t14.Text))
            cmd.Parameters.AddWithValue("@p_mt_magdar", Val(Replace(t16.Text, ",", "")))
            cmd.Parameters.AddWithValue("@p_mt_hazinevahed", Val(Replace(t17.Text, ",", "")))
            cmd.Parameters.AddWithValue("@p_mt_dalayel", Trim(t19.Text))
            ' A database error is shown to the user and the method stops, so the list is not
            ' refreshed and the entry fields keep their text.
            Try
                cmd.ExecuteNonQuery()
            Catch ex As Exception
                Pmsgbox.ShowMessage(1, ex.Message, "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Stop, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End Try
        End If

        ' The "p_mt_" branch writes the mt_ group and the p_mt_ group together. It finds existing
        ' rows by p_mt_amaliat and p_mt_vahed, so a row whose p_mt_ columns are still empty is not
        ' matched and gets a new insert.
        If noe_filde = "p_mt_" Then
            If Dttempamaliat.Rows.Count < 1 Then
                ' The new row holds the key plus the mt_ and p_mt_ groups. Its pi_ and ms_ columns
                ' are not set by this statement.
                cmd.CommandText = "insert into budje_pishnahadi_hazineomrani_amaliatproge( " & _
                                  "salmali, code_g, code_k, code_m, code_t, code_t2, code_a, code_sh, code_b, code_da, code_dy, " & _
                                  "mt_amaliat,  mt_vahed, mt_magdar, mt_hazinevahed, mt_dalayel, " & _
                                      "p_mt_amaliat,  p_mt_vahed, p_mt_magdar, p_mt_hazinevahed, p_mt_dalayel)" & _
                                   "values( @salmali, @code_g, @code_k, @code_m, @code_t, @code_t2, @code_a, @code_sh, @code_b, @code_da, @code_dy, " & _
                                   " @mt_amaliat,  @mt_vahed, @mt_magdar, @mt_hazinevahed, @mt_dalayel, " & _
                                      "@p_mt_amaliat,  @p_mt_vahed, @p_mt_magdar, @p_mt_hazinevahed, @p_mt_dalayel)"
                ' The same eleven key parameters as the other insert paths, in the same order as
                ' the column list.
                cmd.Parameters.AddWithValue("@salmali", Trim(set_data.id_salmali))
                cmd.Parameters.AddWithValue("@code_g", code_g)
                cmd.Parameters.AddWithValue("@code_k", code_k)
                cmd.Parameters.AddWithValue("@code_m", code_m)
                cmd.Parameters.AddWithValue("@code_t", code_t)
                cmd.Parameters.AddWithValue("@code_t2", code_t2)
                cmd.Parameters.AddWithValue("@code_a", set_data.code_a)
                cmd.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                cmd.Parameters.AddWithValue("@code_b", set_data.code_b)
                cmd.Parameters.AddWithValue("@code_da", set_data.code_da)
                cmd.Parameters.AddWithValue("@code_dy", set_data.code_dy)
            Else
                ' Only the mt_ and p_mt_ columns are overwritten, so the pi_ and ms_ values of a
                ' matched row stay unchanged.
                cmd.CommandText = " update budje_pishnahadi_hazineomrani_amaliatproge set  " & _
                                  " mt_amaliat=@mt_amaliat,  mt_vahed=@mt_vahed, mt_magdar=@mt_magdar, mt_hazinevahed=@mt_hazinevahed, mt_dalayel=@mt_dalayel" & _
                                   ", p_mt_amaliat=@p_mt_amaliat,  p_mt_vahed=@p_mt_vahed, p_mt_magdar=@p_mt_magdar, p_mt_hazinevahed=@p_mt_hazinevahed, p_mt_dalayel=@p_mt_dalayel where " & noe_filde & _
                                              "amaliat=N'" & Val(t12.Text) & "'" & _
                                              " and   " & noe_filde & "vahed=N'" & Val(t14.Text) & "'" & _
                                              " and  salmali=" & Trim(set_data.id_salmali) & _
                                              " and code_a='" & set_data.code_a & "' " & _
                                              " and code_sh='" & set_data.code_sh & "'" & _
                                              " and code_b='" & set_data.code_b & "'" & _
                                              " and code_da='" & set_data.code_da & "'" & _
                                              " and code_dy='" & set_data.code_dy & "'" & _
                                              " and code_g='" & code_g & "'" & _
                                              " and code_k='" & code_k & "'" & _
                                              " and code_m='" & code_m & "' " & _
                                              " and code_t='" & code_t & "'" & _
                                              " and code_t2='" & code_t2 & "'"
                cmd.CommandType = CommandType.Text
            End If


            ' Entry values for both groups this branch writes. Quantity and unit cost lose their
            ' grouping commas before Val reads them.
            cmd.Parameters.AddWithValue("@mt_amaliat", Val(t12.Text))
            cmd.Parameters.AddWithValue("@mt_vahed", Val(t14.Text))
            cmd.Parameters.AddWithValue("@mt_magdar", Val(Replace(t16.Text, ",", "")))
            cmd.Parameters.AddWithValue("@mt_hazinevahed", Val(Replace(t17.Text, ",", "")))
            cmd.Parameters.AddWithValue("@mt_dalayel", Trim(t19.Text))

            cmd.Parameters.AddWithValue("@p_mt_amaliat", Val(t12.Text))
            cmd.Parameters.AddWithValue("@p_mt_vahed", Val(t14.Text))
            cmd.Parameters.AddWithValue("@p_mt_magdar", Val(Replace(t16.Text, ",", "")))
            cmd.Parameters.AddWithValue("@p_mt_hazinevahed", Val(Replace(t17.Text, ",", "")))
            cmd.Parameters.AddWithValue("@p_mt_dalayel", Trim(t19.Text))
            ' On failure the error text is shown and the method returns before the refresh and the
            ' clearing of fields.
            Try
                cmd.ExecuteNonQuery()
            Catch ex As Exception
                Pmsgbox.ShowMessage(1, ex.Message, "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Stop, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End Try
        End If
        ' The "mt_" branch writes only the mt_ group. Because each comparison is against a whole
        ' string, "p_mt_" never matches here. If noe_filde equals none of the four prefixes, no
        ' row is written, yet the code below still refreshes the list and clears the fields.
        If noe_filde = "mt_" Then
            If Dttempamaliat.Rows.Count < 1 Then
                ' The insert covers only the key and the mt_ columns, so the other groups of a row
                ' created here start empty.
                cmd.CommandText = "insert into budje_pishnahadi_hazineomrani_amaliatproge( " & _
                                  "salmali, code_g, code_k, code_m, code_t, code_t2, code_a, code_sh, code_b, code_da, code_dy, " & _
                                  "mt_amaliat,  mt_vahed, mt_magdar, mt_hazinevahed, mt_dalayel)" & _
                                   "values( @salmali, @code_g, @code_k, @code_m, @code_t, @code_t2, @code_a, @code_sh, @code_b, @code_da, @code_dy, " & _
                                   "@mt_amaliat,  @mt_vahed, @mt_magdar, @mt_hazinevahed, @mt_dalayel)"
                cmd.Parameters.AddWithValue("@salmali", Trim(set_data.id_salmali))
                cmd.Parameters.AddWithValue("@code_g", code_g)
                cmd.Parameters.AddWithValue("@code_k", code_k)
                cmd.Parameters.AddWithValue("@code_m", code_m)
                cmd.Parameters.AddWithValue("@code_t", code_t)
                cmd.Parameters.AddWithValue("@code_t2", code_t2)
                cmd.Parameters.AddWithValue("@code_a", set_data.code_a)
                cmd.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                cmd.Parameters.AddWithValue("@code_b", set_data.code_b)
                cmd.Parameters.AddWithValue("@code_da", set_data.code_da)
                cmd.Parameters.AddWithValue("@code_dy", set_data.code_dy)
            Else
                ' The match uses mt_amaliat and mt_vahed, and only the mt_ columns change.
                cmd.CommandText = " update budje_pishnahadi_hazineomrani_amaliatproge set  " & _
                                  " mt_amaliat=@mt_amaliat,  mt_vahed=@mt_vahed, mt_magdar=@mt_magdar, mt_hazinevahed=@mt_hazinevahed, mt_dalayel=@mt_dalayel where " & noe_filde & _
                                              "amaliat=N'" & Val(t12.Text) & "'" & _
                                              " and   " & noe_filde & "vahed=N'" & Val(t14.Text) & "'" & _
                                              " and  salmali=" & Trim(set_data.id_salmali) & _
                                              " and code_a='" & set_data.code_a & "' " & _
                                              " and code_sh='" & set_data.code_sh & "'" & _
                                              " and code_b='" & set_data.code_b & "'" & _
                                              " and code_da='" & set_data.code_da & "'" & _
                                              " and code_dy='" & set_data.code_dy & "'" & _
                                              " and code_g='" & code_g & "'" & _
                                              " and code_k='" & code_k & "'" & _
                                              " and code_m='" & code_m & "' " & _
                                              " and code_t='" & code_t & "'" & _
                                              " and code_t2='" & code_t2 & "'"
                cmd.CommandType = CommandType.Text
            End If


            ' Only the five mt_ parameters are needed here, because neither statement in this
            ' branch names any other group.
            cmd.Parameters.AddWithValue("@mt_amaliat", Val(t12.Text))
            cmd.Parameters.AddWithValue("@mt_vahed", Val(t14.Text))
            cmd.Parameters.AddWithValue("@mt_magdar", Val(Replace(t16.Text, ",", "")))
            cmd.Parameters.AddWithValue("@mt_hazinevahed", Val(Replace(t17.Text, ",", "")))
            cmd.Parameters.AddWithValue("@mt_dalayel", Trim(t19.Text))

            Try
                cmd.ExecuteNonQuery()
            Catch ex As Exception
                Pmsgbox.ShowMessage(1, ex.Message, "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Stop, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End Try
        End If


        ' The list is refreshed after the write so that it shows the saved row. A failed write
        ' returns before this point.
        dg_show2()
        ' The two selection codes are reset to 0 along with the text boxes, so nothing from the
        ' saved line carries over into the next entry.
        code_amaliat = 0
        code_vahed = 0
        ' All eight fields from t12 to t19 are cleared, including t13, t15 and t18, which this
        ' method never reads.
        t12.Clear()
        t13.Clear()
        t14.Clear()
        t15.Clear()
        t16.Clear()
        t17.Clear()
        t18.Clear()
        t19.Clear()

        ' Focus goes back to t12, the first field the validation checks, ready for the next
        ' operation line.
        t12.Focus()
    End Sub

End Class
