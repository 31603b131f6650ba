' Validates the operation fields typed into t12–t19, asks for confirmation, then inserts or
' updates one row of budje_pishnahadi_hazineomrani_amaliatproge keyed by salmali and the code_*
' values. sabt_amaliat_proge drives the save, where_amaliat_proge builds the WHERE text, and
' add_where_amaliat_proge binds that text's parameters, so the last two must always be applied to
' the same command together. The form field noe_filde chooses which column prefix is matched and
' written, and most prefixes also fill later column groups with the same values. After a
' successful write the grid is reloaded through dg_show2 and the entry boxes are cleared. Option
' Compare Text makes the string tests here case-insensitive, including the noe_filde checks.
Option Compare Text

Imports System.Data.SqlClient
Imports System.Data
Imports Janus.Windows.GridEX
Imports System.Data.OleDb

Imports Janus.Data

Partial Public Class Form_Budget_Pishnahadi_Hazine_Omrani99
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs the whole save in order: button guard, field validation, confirmation, an existence
    ''' lookup, then at most one of four blocks chosen by noe_filde, each ending in a single insert
    ''' or update. Cmd starts with an empty parameter list, and each path adds every @ name its SQL
    ''' uses exactly once.
    ''' </summary>
    Private Sub sabt_amaliat_proge()
        ' The save button's Enabled state gates the whole routine, so the routine does nothing
        ' while that button is off, however it was reached.
        If ToolStripButton5.Enabled = False Then
            Exit Sub
        End If

        ' Only t12 is tested as text. t14, t16 and t17 are tested through Val, so blank,
        ' non-numeric and zero entries all fail the same way; for example "abc" gives Val 0 and is
        ' rejected.
        If Trim(t12.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا عملیات پروژه را انتخاب نمایید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, CType(0, MsgBoxStyle))
            t12.Focus()
            Exit Sub
        End If
        If Val(t14.Text) = 0 Then
            Pmsgbox.ShowMessage(1, "لطفا واحد عملیات پروژه را انتخاب نمایید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, CType(0, MsgBoxStyle))
            t14.Focus()
            Exit Sub
        End If
        If Val(t16.Text) = 0 Then
            Pmsgbox.ShowMessage(1, "لطفا مقدار را وارد نمایید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, CType(0, MsgBoxStyle))
            t16.Focus()
            Exit Sub
        End If
        If Val(t17.Text) = 0 Then
            Pmsgbox.ShowMessage(1, "لطفا هزینه واحد را وارد  نمایید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, CType(0, MsgBoxStyle))
            t17.Focus()
            Exit Sub
        End If
        Dim dt As New DataTable

        ' Answering No leaves the table untouched and keeps the typed values in the boxes for
        ' editing.
        If Pmsgbox.ShowMessage(1, "آیا اطلاعات فوق ثبت شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, CType(0, MsgBoxStyle)) = DialogResult.No Then
            Exit Sub

        End If

        Dim Cmd As New SqlCommand
        ' The same connection serves the lookup adapter below and the later ExecuteNonQuery.
        Cmd.Connection = ClsFunction.setcon()

        ' This is an existence check. Its WHERE matches the noe_filde-prefixed amaliat and vahed
        ' columns plus every key code, and only the row count is used later, not the pi_amaliat
        ' value. The lookup runs on its own command, so its parameters never end up on Cmd.
        Dim selCmd As New SqlCommand("SELECT     pi_amaliat  FROM     budje_pishnahadi_hazineomrani_amaliatproge where " & where_amaliat_proge(), Cmd.Connection)
        add_where_amaliat_proge(selCmd)
        ' If the lookup throws, the error is shown and nothing is saved.
        Try
            Dim da As New SqlDataAdapter(selCmd)
            da.Fill(dt)
        Catch ex As Exception
            Pmsgbox.ShowMessage(1, ex.Message, "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, CType(0, MsgBoxStyle))
            Exit Sub
        End Try
        ' pi_ is the widest block. A new row gets the same five values in the pi_, ms_, mt_ and
        ' p_mt_ groups, and an update overwrites all four groups.
        If noe_filde = "pi_" Then
            ' With no matching row the code inserts. With one or more matches it updates, and
            ' because the update's WHERE is the same text and bindings as the lookup, every
            ' matched row is changed.
            If dt.Rows.Count < 1 Then
                Cmd.CommandText = "insert into budje_pishnahadi_hazineomrani_amaliatproge( salmali, code_g, code_k, code_m, code_t, code_t2, code_a, code_sh, code_b, code_da, code_dy,  pi_amaliat, pi_vahed, pi_magdar, pi_hazinevahed, pi_dalayel, ms_amaliat, ms_vahed, ms_magdar, ms_hazinevahed, ms_dalayel, mt_amaliat,  mt_vahed, mt_magdar, mt_hazinevahed, mt_dalayel, p_mt_amaliat,  p_mt_vahed, p_mt_magdar, p_mt_hazinevahed, p_mt_dalayel)values( @salmali, @code_g, @code_k, @code_m, @code_t, @code_t2, @code_a, @code_sh, @code_b, @code_da, @code_dy, @pi_amaliat, @pi_vahed, @pi_magdar, @pi_hazinevahed, @pi_dalayel, @ms_amaliat, @ms_vahed, @ms_magdar, @ms_hazinevahed, @ms_dalayel, @mt_amaliat,  @mt_vahed, @mt_magdar, @mt_hazinevahed, @mt_dalayel, @p_mt_amaliat,  @p_mt_vahed, @p_mt_magdar, @p_mt_hazinevahed, @p_mt_dalayel)"
                ' The insert path binds the key columns here. The update path binds them through
                ' add_where_amaliat_proge instead, so no parameter name is added twice on either
                ' path.
                Cmd.Parameters.AddWithValue("@salmali", Trim(CStr(set_data.id_salmali)))
                Cmd.Parameters.AddWithValue("@code_g", code_g)
                Cmd.Parameters.AddWithValue("@code_k", code_k)
                Cmd.Parameters.AddWithValue("@code_m", code_m)
                Cmd.Parameters.AddWithValue("@code_t", code_t)
                Cmd.Parameters.AddWithValue("@code_t2", code_t2)
                Cmd.Parameters.AddWithValue("@code_a", set_data.code_a)
                Cmd.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                Cmd.Parameters.AddWithValue("@code_b", set_data.code_b)
                Cmd.Parameters.AddWithValue("@code_da", set_data.code_da)
                Cmd.Parameters.AddWithValue("@code_dy", set_data.code_dy)
            Else
                ' The WHERE uses @w_amaliat and @w_vahed, which are separate from @pi_amaliat and
                ' @pi_vahed in the SET list. The match values and the written values therefore
                ' bind independently, even though both come from t12 and t14.
                Cmd.CommandText = " update budje_pishnahadi_hazineomrani_amaliatproge set  pi_amaliat=@pi_amaliat, pi_vahed=@pi_vahed, pi_magdar=@pi_magdar, pi_hazinevahed=@pi_hazinevahed, pi_dalayel=@pi_dalayel, ms_amaliat=@ms_amaliat, ms_vahed=@ms_vahed, ms_magdar=@ms_magdar, ms_hazinevahed=@ms_hazinevahed, ms_dalayel=@ms_dalayel, mt_amaliat=@mt_amaliat,  mt_vahed=@mt_vahed, mt_magdar=@mt_magdar, mt_hazinevahed=@mt_hazinevahed, mt_dalayel=@mt_dalayel    , p_mt_amaliat=@p_mt_amaliat,  p_mt_vahed=@p_mt_vahed, p_mt_magdar=@p_mt_magdar, p_mt_hazinevahed=@p_mt_hazinevahed, p_mt_dalayel=@p_mt_dalayel where " & where_amaliat_proge()
                add_where_amaliat_proge(Cmd)
                Cmd.CommandType = CommandType.Text

            End If


            ' Val stops at the first character it cannot read, so commas used as thousands
            ' separators are stripped first. For example, "1,250" becomes "1250" and binds 1250,
            ' whereas Val("1,250") alone would give 1. t12 and t14 are read as plain numbers.
            Cmd.Parameters.AddWithValue("@pi_amaliat", Val(t12.Text))
            Cmd.Parameters.AddWithValue("@pi_vahed", Val(t14.Text))
            Cmd.Parameters.AddWithValue("@pi_magdar", Val(Replace(t16.Text, ",", "")))
            Cmd.Parameters.AddWithValue("@pi_hazinevahed", Val(Replace(t17.Text, ",", "")))
            ' The reasons text is trimmed and stored as a string, so it is empty when nothing was
            ' typed.
            Cmd.Parameters.AddWithValue("@pi_dalayel", Trim(t19.Text))


            Cmd.Parameters.AddWithValue("@ms_amaliat", Val(t12.Text))
            Cmd.Parameters.AddWithValue("@ms_vahed", Val(t14.Text))
            Cmd.Parameters.AddWithValue("@ms_magdar", Val(Replace(t16.Text, ",", "")))
            Cmd.Parameters.AddWithValue("@ms_hazinevahed", Val(Replace(t17.Text, ",", "")))
            Cmd.Parameters.AddWithValue("@ms_dalayel", Trim(t19.Text))

            Cmd.Parameters.AddWithValue("@mt_amaliat", Val(t12.Text))
            Cmd.Parameters.AddWithValue("@mt_vahed", Val(t14.Text))
            Cmd.Parameters.AddWithValue("@mt_magdar", Val(Replace(t16.Text, ",", "")))
            Cmd.Parameters.AddWithValue("@mt_hazinevahed", Val(Replace(t17.Text, ",", "")))
            Cmd.Parameters.AddWithValue("@mt_dalayel", Trim(t19.Text))

            Cmd.Parameters.AddWithValue("@p_mt_amaliat", Val(t12.Text))
            Cmd.Parameters.AddWithValue("@p_mt_vahed", Val(t14.Text))
            Cmd.Parameters.AddWithValue("@p_mt_magdar", Val(Replace(t16.Text, ",", "")))
            Cmd.Parameters.AddWithValue("@p_mt_hazinevahed", Val(Replace(t17.Text, ",", "")))
            Cmd.Parameters.AddWithValue("@p_mt_dalayel", Trim(t19.Text))


            Try
                ' Write errors are shown, and the refresh and clearing after the stage blocks
                ' run only when the row was saved.
                Cmd.ExecuteNonQuery()
            Catch ex As Exception
                Pmsgbox.ShowMessage(1, ex.Message, "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, CType(0, MsgBoxStyle))
                Exit Sub
            End Try

        End If
        ' The ms_ block never touches the pi_ columns. Inserts fill ms_, mt_ and p_mt_, and
        ' updates rewrite those same three groups, so an existing row keeps its pi_ values.
        If noe_filde = "ms_" Then


            If dt.Rows.Count < 1 Then

                Cmd.CommandText = "insert into budje_pishnahadi_hazineomrani_amaliatproge( salmali, code_g, code_k, code_m, code_t, code_t2, code_a, code_sh, code_b, code_da, code_dy,  ms_amaliat, ms_vahed, ms_magdar, ms_hazinevahed, ms_dalayel, mt_amaliat,  mt_vahed, mt_magdar, mt_hazinevahed, mt_dalayel, p_mt_amaliat,  p_mt_vahed, p_mt_magdar, p_mt_hazinevahed, p_mt_dalayel)values( @salmali, @code_g, @code_k, @code_m, @code_t, @code_t2, @code_a, @code_sh, @code_b, @code_da, @code_dy, @ms_amaliat, @ms_vahed, @ms_magdar, @ms_hazinevahed, @ms_dalayel, @mt_amaliat,  @mt_vahed, @mt_magdar, @mt_hazinevahed, @mt_dalayel, @p_mt_amaliat,  @p_mt_vahed, @p_mt_magdar, @p_mt_hazinevahed, @p_mt_dalayel)"
                Cmd.Parameters.AddWithValue("@salmali", Trim(CStr(set_data.id_salmali)))
                Cmd.Parameters.AddWithValue("@code_g", code_g)
                Cmd.Parameters.AddWithValue("@code_k", code_k)
                Cmd.Parameters.AddWithValue("@code_m", code_m)
                Cmd.Parameters.AddWithValue("@code_t", code_t)
                Cmd.Parameters.AddWithValue("@code_t2", code_t2)
                Cmd.Parameters.AddWithValue("@code_a", set_data.code_a)
                Cmd.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                Cmd.Parameters.AddWithValue("@code_b", set_data.code_b)
                Cmd.Parameters.AddWithValue("@code_da", set_data.code_da)
                Cmd.Parameters.AddWithValue("@code_dy", set_data.code_dy)
            Else

                ' The WHERE here matches on ms_amaliat and ms_vahed, because where_amaliat_proge
                ' reads the same noe_filde the lookup used.
                Cmd.CommandText = " update budje_pishnahadi_hazineomrani_amaliatproge set   ms_amaliat=@ms_amaliat, ms_vahed=@ms_vahed, ms_magdar=@ms_magdar, ms_hazinevahed=@ms_hazinevahed, ms_dalayel=@ms_dalayel, mt_amaliat=@mt_amaliat,  mt_vahed=@mt_vahed, mt_magdar=@mt_magdar, mt_hazinevahed=@mt_hazinevahed, mt_dalayel=@mt_dalayel, p_mt_amaliat=@p_mt_amaliat,  p_mt_vahed=@p_mt_vahed, p_mt_magdar=@p_mt_magdar, p_mt_hazinevahed=@p_mt_hazinevahed, p_mt_dalayel=@p_mt_dalayel where " & where_amaliat_proge()
                add_where_amaliat_proge(Cmd)
                Cmd.CommandType = CommandType.Text

            End If

            Cmd.Parameters.AddWithValue("@ms_amaliat", Val(t12.Text))
            Cmd.Parameters.AddWithValue("@ms_vahed", Val(t14.Text))
            Cmd.Parameters.AddWithValue("@ms_magdar", Val(Replace(t16.Text, ",", "")))
            Cmd.Parameters.AddWithValue("@ms_hazinevahed", Val(Replace(t17.Text, ",", "")))
            Cmd.Parameters.AddWithValue("@ms_dalayel", Trim(t19.Text))

            Cmd.Parameters.AddWithValue("@mt_amaliat", Val(t12.Text))
            Cmd.Parameters.AddWithValue("@mt_vahed", Val(t14.Text))
            Cmd.Parameters.AddWithValue("@mt_magdar", Val(Replace(t16.Text, ",", "")))
            Cmd.Parameters.AddWithValue("@mt_hazinevahed", Val(Replace(t17.Text, ",", "")))
            Cmd.Parameters.AddWithValue("@mt_dalayel", Trim(t19.Text))

            Cmd.Parameters.AddWithValue("@p_mt_amaliat", Val(t12.Text))
            Cmd.Parameters.AddWithValue("@p_mt_vahed", Val(t14.Text))
            Cmd.Parameters.AddWithValue("@p_mt_magdar", Val(Replace(t16.Text, ",", "")))
            Cmd.Parameters.AddWithValue("@p_mt_hazinevahed", Val(Replace(t17.Text, ",", "")))
            Cmd.Parameters.AddWithValue("@p_mt_dalayel", Trim(t19.Text))

            Try
                Cmd.ExecuteNonQuery()
            Catch ex As Exception
                Pmsgbox.ShowMessage(1, ex.Message, "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, CType(0, MsgBoxStyle))
                Exit Sub
            End Try
        End If

        ' The p_mt_ block writes the mt_ and p_mt_ groups together, while the mt_ block below
        ' writes only mt_. noe_filde holds a single value, so at most one of the four blocks runs.
        If noe_filde = "p_mt_" Then


            If dt.Rows.Count < 1 Then
                ' A new row created here has no pi_ or ms_ values, since those columns are not
                ' listed in the insert.
                Cmd.CommandText = "insert into budje_pishnahadi_hazineomrani_amaliatproge( salmali, code_g, code_k, code_m, code_t, code_t2, code_a, code_sh, code_b, code_da, code_dy, mt_amaliat,  mt_vahed, mt_magdar, mt_hazinevahed, mt_dalayel, p_mt_amaliat,  p_mt_vahed, p_mt_magdar, p_mt_hazinevahed, p_mt_dalayel)values( @salmali, @code_g, @code_k, @code_m, @code_t, @code_t2, @code_a, @code_sh, @code_b, @code_da, @code_dy,  @mt_amaliat,  @mt_vahed, @mt_magdar, @mt_hazinevahed, @mt_dalayel, @p_mt_amaliat,  @p_mt_vahed, @p_mt_magdar, @p_mt_hazinevahed, @p_mt_dalayel)"
                Cmd.Parameters.AddWithValue("@salmali", Trim(CStr(set_data.id_salmali)))
                Cmd.Parameters.AddWithValue("@code_g", code_g)
                Cmd.Parameters.AddWithValue("@code_k", code_k)
                Cmd.Parameters.AddWithValue("@code_m", code_m)
                Cmd.Parameters.AddWithValue("@code_t", code_t)
                Cmd.Parameters.AddWithValue("@code_t2", code_t2)
                Cmd.Parameters.AddWithValue("@code_a", set_data.code_a)
                Cmd.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                Cmd.Parameters.AddWithValue("@code_b", set_data.code_b)
                Cmd.Parameters.AddWithValue("@code_da", set_data.code_da)
                Cmd.Parameters.AddWithValue("@code_dy", set_data.code_dy)
            Else

                Cmd.CommandText = " update budje_pishnahadi_hazineomrani_amaliatproge set   mt_amaliat=@mt_amaliat,  mt_vahed=@mt_vahed, mt_magdar=@mt_magdar, mt_hazinevahed=@mt_hazinevahed, mt_dalayel=@mt_dalayel, p_mt_amaliat=@p_mt_amaliat,  p_mt_vahed=@p_mt_vahed, p_mt_magdar=@p_mt_magdar, p_mt_hazinevahed=@p_mt_hazinevahed, p_mt_dalayel=@p_mt_dalayel where " & where_amaliat_proge()
                add_where_amaliat_proge(Cmd)
                Cmd.CommandType = CommandType.Text

            End If

            Cmd.Parameters.AddWithValue("@mt_amaliat", Val(t12.Text))
            Cmd.Parameters.AddWithValue("@mt_vahed", Val(t14.Text))
            Cmd.Parameters.AddWithValue("@mt_magdar", Val(Replace(t16.Text, ",", "")))
            Cmd.Parameters.AddWithValue("@mt_hazinevahed", Val(Replace(t17.Text, ",", "")))
            Cmd.Parameters.AddWithValue("@mt_dalayel", Trim(t19.Text))

            Cmd.Parameters.AddWithValue("@p_mt_amaliat", Val(t12.Text))
            Cmd.Parameters.AddWithValue("@p_mt_vahed", Val(t14.Text))
            Cmd.Parameters.AddWithValue("@p_mt_magdar", Val(Replace(t16.Text, ",", "")))
            Cmd.Parameters.AddWithValue("@p_mt_hazinevahed", Val(Replace(t17.Text, ",", "")))
            Cmd.Parameters.AddWithValue("@p_mt_dalayel", Trim(t19.Text))

            Try
                Cmd.ExecuteNonQuery()
            Catch ex As Exception
                Pmsgbox.ShowMessage(1, ex.Message, "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, CType(0, MsgBoxStyle))
                Exit Sub
            End Try
        End If
        ' The mt_ block is the narrowest. Only the mt_ columns are inserted or updated, so an
        ' existing row keeps its pi_, ms_ and p_mt_ values.
        If noe_filde = "mt_" Then


            If dt.Rows.Count < 1 Then
                Cmd.CommandText = "insert into budje_pishnahadi_hazineomrani_amaliatproge( salmali, code_g, code_k, code_m, code_t, code_t2, code_a, code_sh, code_b, code_da, code_dy, mt_amaliat,  mt_vahed, mt_magdar, mt_hazinevahed, mt_dalayel)values( @salmali, @code_g, @code_k, @code_m, @code_t, @code_t2, @code_a, @code_sh, @code_b, @code_da, @code_dy, @mt_amaliat,  @mt_vahed, @mt_magdar, @mt_hazinevahed, @mt_dalayel)"
                Cmd.Parameters.AddWithValue("@salmali", Trim(CStr(set_data.id_salmali)))
                Cmd.Parameters.AddWithValue("@code_g", code_g)
                Cmd.Parameters.AddWithValue("@code_k", code_k)
                Cmd.Parameters.AddWithValue("@code_m", code_m)
                Cmd.Parameters.AddWithValue("@code_t", code_t)
                Cmd.Parameters.AddWithValue("@code_t2", code_t2)
                Cmd.Parameters.AddWithValue("@code_a", set_data.code_a)
                Cmd.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                Cmd.Parameters.AddWithValue("@code_b", set_data.code_b)
                Cmd.Parameters.AddWithValue("@code_da", set_data.code_da)
                Cmd.Parameters.AddWithValue("@code_dy", set_data.code_dy)
            Else

                ' Only the five mt_ columns are set, and the row is located by mt_amaliat and
                ' mt_vahed.
                Cmd.CommandText = " update budje_pishnahadi_hazineomrani_amaliatproge set   mt_amaliat=@mt_amaliat,  mt_vahed=@mt_vahed, mt_magdar=@mt_magdar, mt_hazinevahed=@mt_hazinevahed, mt_dalayel=@mt_dalayel where " & where_amaliat_proge()
                add_where_amaliat_proge(Cmd)
                Cmd.CommandType = CommandType.Text

            End If

            Cmd.Parameters.AddWithValue("@mt_amaliat", Val(t12.Text))
            Cmd.Parameters.AddWithValue("@mt_vahed", Val(t14.Text))
            Cmd.Parameters.AddWithValue("@mt_magdar", Val(Replace(t16.Text, ",", "")))
            Cmd.Parameters.AddWithValue("@mt_hazinevahed", Val(Replace(t17.Text, ",", "")))
            Cmd.Parameters.AddWithValue("@mt_dalayel", Trim(t19.Text))

            Try
                Cmd.ExecuteNonQuery()
            Catch ex As Exception
                Pmsgbox.ShowMessage(1, ex.Message, "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, CType(0, MsgBoxStyle))
                Exit Sub
            End Try
        End If

        ' This point is reached when the chosen block's write succeeded, or when noe_filde matched
        ' none of the four prefixes and nothing was written. In both cases the grid is reloaded
        ' and the boxes are cleared.
        dg_show2()
        ' code_amaliat and code_vahed are reset together with the boxes, so no operation or unit
        ' code from this entry carries over to the next one.
        code_amaliat = 0
        code_vahed = 0

        t12.Clear()
        t13.Clear()
        t14.Clear()
        t15.Clear()
        t16.Clear()
        t17.Clear()
        t18.Clear()
        t19.Clear()
        t12.Focus()
    End Sub

    Private Function where_amaliat_proge() As String
        Return noe_filde & "amaliat=@w_amaliat and   " & noe_filde & "vahed=@w_vahed and  salmali=@salmali and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy and code_g=@code_g and code_k=@code_k and code_m=@code_m  and code_t=@code_t and code_t2=@code_t2"
    End Function

    ''' <summary>
    ''' Binds the thirteen parameters named in where_amaliat_proge. The operation and unit are bound
    ''' as strings of their Val values, so t12 "07" is sent as "7".
    ''' </summary>
    Private Sub add_where_amaliat_proge(ByVal c As SqlCommand)
        c.Parameters.AddWithValue("@w_amaliat", CStr(Val(t12.Text)))
        c.Parameters.AddWithValue("@w_vahed", CStr(Val(t14.Text)))
        ' The keys come from the same sources as the insert path: set_data for salmali and code_a
        ' through code_dy, and form fields for code_g through code_t2. A row inserted by
        ' sabt_amaliat_proge is therefore found again by the next lookup with the same t12, t14
        ' and noe_filde.
        c.Parameters.AddWithValue("@salmali", Trim(CStr(set_data.id_salmali)))
        c.Parameters.AddWithValue("@code_a", set_data.code_a)
        c.Parameters.AddWithValue("@code_sh", set_data.code_sh)
        c.Parameters.AddWithValue("@code_b", set_data.code_b)
        c.Parameters.AddWithValue("@code_da", set_data.code_da)
        c.Parameters.AddWithValue("@code_dy", set_data.code_dy)
        c.Parameters.AddWithValue("@code_g", code_g)
        c.Parameters.AddWithValue("@code_k", code_k)
        c.Parameters.AddWithValue("@code_m", code_m)
        c.Parameters.AddWithValue("@code_t", code_t)
        c.Parameters.AddWithValue("@code_t2", code_t2)
    End Sub

End Class
