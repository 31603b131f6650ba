' Manages payroll years stored in p_sal_mali, scoped to the organisation given by the five
' set_data codes (code_a, code_sh, code_b, code_da, code_dy). Saving runs through sabt: it checks
' the inputs, calls sabt_error to reject a duplicate name, takes the code from TextBoxX1 or from
' max_code, then inserts or updates through QryTable. Every query in the save path builds its
' filter from OrgWhere and its parameters from OrgValues, so the two must keep the same five
' names. After a save, reset clears the code box and dg_show reloads the grid. delete_t_chek
' builds one UNION query that looks up the entered year across many account-linked tables. Option
' Compare Text makes every string = and > here a case-insensitive text comparison, including the
' date check in sabt.
Option Compare Text

Partial Public Class A_Frm_sal_mali
    Inherits System.Windows.Forms.Form

    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    ''' <summary>
    ''' Holds the code of the year being edited; sabt treats an empty box as a request for a new
    ''' code from max_code.
    ''' </summary>
    Friend WithEvents TextBoxX1 As calriro.fensaroTexbox.TextboxX_fensaro

#Region "& delete_t_chek"

    ''' <summary>
    ''' Returns False only when running the lookup query throws; otherwise it returns True. The
    ''' query unions SELECTs that each add a literal tag, '1' to '15' for the linked tables and '16'
    ''' or '17' for sanad2, so each row's tag shows which source it came from.
    ''' </summary>
    Private Function delete_t_chek() As Boolean
        Dim hazf_mojaz As Boolean = False
        Dim dt As New DataTable
        Dim str As String = ""
        ' Doubles each single quote so the trimmed year text can sit inside the quoted SQL
        ' literals below; for example a'b becomes a''b.
        Dim salmaliText As String = Trim(TextBoxX1.Text).Replace("'", "''")

        ' The fifteen table branches are built only when the grid holds exactly one row; with any
        ' other count str stays empty and only the sanad2 query runs.
        If DataGridView1.Rows.Count = 1 Then
            ' Each side joins code_g, code_k, code_m and code_t into one slash-separated key,
            ' casting every part to char(10), which pads it to ten characters. The first IN tests
            ' the full four-level key against tafsili_hasab rows of this year and organisation.
            ' The second IN replaces the fourth level with '0' on both sides, so it matches on the
            ' first three levels only against moein_hasab.
            str = "SELECT code_g,'1' FROM p_shobe where " & _
                 "((cast(code_g as char(10))+'/' + cast(code_k as char(10))+'/' + cast(code_m as char(10))+'/' + cast(code_t as char(10)))  in  ( select (cast(code_g as char(10))+'/' + cast(code_k as char(10))+'/' + cast(code_m as char(10))+'/' + cast(code_t as char(10))) from tafsili_hasab where salmali='" & salmaliText & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ) ) " & _
                 "or  ((cast(code_g as char(10))+'/' + cast(code_k as char(10))+'/' + cast(code_m as char(10))+'/' + '0')  in  ( select (cast(code_g as char(10))+'/' + cast(code_k as char(10))+'/' + cast(code_m as char(10))+'/' + '0') from moein_hasab where salmali='" & salmaliText & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ) ) "

            ' UNION without ALL removes duplicate rows, but each branch has its own tag, so rows
            ' from different tables stay separate.
            str &= " union SELECT code_g,'2' FROM p_shobe where " & _
                "((cast(code_g as char(10))+'/' + cast(code_k as char(10))+'/' + cast(code_m as char(10))+'/' + cast(code_t as char(10)))  in  ( select (cast(code_g as char(10))+'/' + cast(code_k as char(10))+'/' + cast(code_m as char(10))+'/' + cast(code_t as char(10))) from tafsili_hasab where salmali='" & salmaliText & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ) ) " & _
                "or  ((cast(code_g as char(10))+'/' + cast(code_k as char(10))+'/' + cast(code_m as char(10))+'/' + '0')  in  ( select (cast(code_g as char(10))+'/' + cast(code_k as char(10))+'/' + cast(code_m as char(10))+'/' + '0') from moein_hasab where salmali='" & salmaliText & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ) ) "

            str &= " union SELECT code_g,'3' FROM p_av_moarefi_mazaya where " & _
                "((cast(code_g as char(10))+'/' + cast(code_k as char(10))+'/' + cast(code_m as char(10))+'/' + cast(code_t as char(10)))  in  ( select (cast(code_g as char(10))+'/' + cast(code_k as char(10))+'/' + cast(code_m as char(10))+'/' + cast(code_t as char(10))) from tafsili_hasab where salmali='" & salmaliText & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ) ) " & _
                "or  ((cast(code_g as char(10))+'/' + cast(code_k as char(10))+'/' + cast(code_m as char(10))+'/' + '0')  in  ( select (cast(code_g as char(10))+'/' + cast(code_k as char(10))+'/' + cast(code_m as char(10))+'/' + '0') from moein_hasab where salmali='" & salmaliText & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ) ) "

            str &= " union SELECT code_g,'4' FROM p_mazaya_estekhdam_hesab where " & _
                "((cast(code_g as char(10))+'/' + cast(code_k as char(10))+'/' + cast(code_m as char(10))+'/' + cast(code_t as char(10)))  in  ( select (cast(code_g as char(10))+'/' + cast(code_k as char(10))+'/' + cast(code_m as char(10))+'/' + cast(code_t as char(10))) from tafsili_hasab where salmali='" & salmaliText & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ) ) " & _
                "or  ((cast(code_g as char(10))+'/' + cast(code_k as char(10))+'/' + cast(code_m as char(10))+'/' + '0')  in  ( select (cast(code_g as char(10))+'/' + cast(code_k as char(10))+'/' + cast(code_m as char(10))+'/' + '0') from moein_hasab where salmali='" & salmaliText & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ) ) "

            str &= " union SELECT code_g,'5' FROM p_av_moarefi_kosorat where " & _
                "((cast(code_g as char(10))+'/' + cast(code_k as char(10))+'/' + cast(code_m as char(10))+'/' + cast(code_t as char(10)))  in  ( select (cast(code_g as char(10))+'/' + cast(code_k as char(10))+'/' + cast(code_m as char(10))+'/' + cast(code_t as char(10))) from tafsili_hasab where salmali='" & salmaliText & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ) ) " & _
                "or  ((cast(code_g as char(10))+'/' + cast(code_k as char(10))+'/' + cast(code_m as char(10))+'/' + '0')  in  ( select (cast(code_g as char(10))+'/' + cast(code_k as char(10))+'/' + cast(code_m as char(10))+'/' + '0') from moein_hasab where salmali='" & salmaliText & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ) ) "

            str &= " union SELECT code_g,'6' FROM p_kosorat_estekhdam_hesab where " & _
                "((cast(code_g as char(10))+'/' + cast(code_k as char(10))+'/' + cast(code_m as char(10))+'/' + cast(code_t as char(10)))  in  ( select (cast(code_g as char(10))+'/' + cast(code_k as char(10))+'/' + cast(code_m as char(10))+'/' + cast(code_t as char(10))) from tafsili_hasab where salmali='" & salmaliText & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ) ) " & _
                "or  ((cast(code_g as char(10))+'/' + cast(code_k as char(10))+'/' + cast(code_m as char(10))+'/' + '0')  in  ( select (cast(code_g as char(10))+'/' + cast(code_k as char(10))+'/' + cast(code_m as char(10))+'/' + '0') from moein_hasab where salmali='" & salmaliText & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ) ) "

            str &= " union SELECT code_g,'7' FROM p_av_moarefi_taahodat where " & _
                "((cast(code_g as char(10))+'/' + cast(code_k as char(10))+'/' + cast(code_m as char(10))+'/' + cast(code_t as char(10)))  in  ( select (cast(code_g as char(10))+'/' + cast(code_k as char(10))+'/' + cast(code_m as char(10))+'/' + cast(code_t as char(10))) from tafsili_hasab where salmali='" & salmaliText & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ) ) " & _
                "or  ((cast(code_g as char(10))+'/' + cast(code_k as char(10))+'/' + cast(code_m as char(10))+'/' + '0')  in  ( select (cast(code_g as char(10))+'/' + cast(code_k as char(10))+'/' + cast(code_m as char(10))+'/' + '0') from moein_hasab where salmali='" & salmaliText & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ) ) "

            str &= " union SELECT code_g,'8' FROM p_taahodat_estekhdam_hesab where " & _
                "((cast(code_g as char(10))+'/' + cast(code_k as char(10))+'/' + cast(code_m as char(10))+'/' + cast(code_t as char(10)))  in  ( select (cast(code_g as char(10))+'/' + cast(code_k as char(10))+'/' + cast(code_m as char(10))+'/' + cast(code_t as char(10))) from tafsili_hasab where salmali='" & salmaliText & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ) ) " & _
                "or  ((cast(code_g as char(10))+'/' + cast(code_k as char(10))+'/' + cast(code_m as char(10))+'/' + '0')  in  ( select (cast(code_g as char(10))+'/' + cast(code_k as char(10))+'/' + cast(code_m as char(10))+'/' + '0') from moein_hasab where salmali='" & salmaliText & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ) ) "

            str &= " union SELECT code_g,'9' FROM p_av_moarefi_vam where " & _
                "((cast(code_g as char(10))+'/' + cast(code_k as char(10))+'/' + cast(code_m as char(10))+'/' + cast(code_t as char(10)))  in  ( select (cast(code_g as char(10))+'/' + cast(code_k as char(10))+'/' + cast(code_m as char(10))+'/' + cast(code_t as char(10))) from tafsili_hasab where salmali='" & salmaliText & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ) ) " & _
                "or  ((cast(code_g as char(10))+'/' + cast(code_k as char(10))+'/' + cast(code_m as char(10))+'/' + '0')  in  ( select (cast(code_g as char(10))+'/' + cast(code_k as char(10))+'/' + cast(code_m as char(10))+'/' + '0') from moein_hasab where salmali='" & salmaliText & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ) ) "

            str &= " union SELECT code_g,'10' FROM p_vam_estekhdam_hesab where " & _
                "((cast(code_g as char(10))+'/' + cast(code_k as char(10))+'/' + cast(code_m as char(10))+'/' + cast(code_t as char(10)))  in  ( select (cast(code_g as char(10))+'/' + cast(code_k as char(10))+'/' + cast(code_m as char(10))+'/' + cast(code_t as char(10))) from tafsili_hasab where salmali='" & salmaliText & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ) ) " & _
                "or  ((cast(code_g as char(10))+'/' + cast(code_k as char(10))+'/' + cast(code_m as char(10))+'/' + '0')  in  ( select (cast(code_g as char(10))+'/' + cast(code_k as char(10))+'/' + cast(code_m as char(10))+'/' + '0') from moein_hasab where salmali='" & salmaliText & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ) ) "

            str &= " union SELECT code_g,'11' FROM p_av_vam_fardi where " & _
                "((cast(code_g as char(10))+'/' + cast(code_k as char(10))+'/' + cast(code_m as char(10))+'/' + cast(code_t as char(10)))  in  ( select (cast(code_g as char(10))+'/' + cast(code_k as char(10))+'/' + cast(code_m as char(10))+'/' + cast(code_t as char(10))) from tafsili_hasab where salmali='" & salmaliText & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ) ) " & _
                "or  ((cast(code_g as char(10))+'/' + cast(code_k as char(10))+'/' + cast(code_m as char(10))+'/' + '0')  in  ( select (cast(code_g as char(10))+'/' + cast(code_k as char(10))+'/' + cast(code_m as char(10))+'/' + '0') from moein_hasab where salmali='" & salmaliText & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ) ) "


            ' p_ep_hasab is queried four times, once for each group of key columns (the hp, ep,
            ' alalhasabh and alalhasabe suffixes), tagged '12' to '15'. In each group only the
            ' outer key columns change; the inner subqueries still read code_g to code_t.
            str &= " union SELECT code_ghp,'12' FROM p_ep_hasab where " & _
                "((cast(code_ghp as char(10))+'/' + cast(code_khp as char(10))+'/' + cast(code_mhp as char(10))+'/' + cast(code_thp as char(10)))  in  ( select (cast(code_g as char(10))+'/' + cast(code_k as char(10))+'/' + cast(code_m as char(10))+'/' + cast(code_t as char(10))) from tafsili_hasab where salmali='" & salmaliText & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ) ) " & _
                "or  ((cast(code_ghp as char(10))+'/' + cast(code_khp as char(10))+'/' + cast(code_mhp as char(10))+'/' + '0')  in  ( select (cast(code_g as char(10))+'/' + cast(code_k as char(10))+'/' + cast(code_m as char(10))+'/' + '0') from moein_hasab where salmali='" & salmaliText & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ) ) "

            str &= " union SELECT code_gep,'13' FROM p_ep_hasab where " & _
                "((cast(code_gep as char(10))+'/' + cast(code_kep as char(10))+'/' + cast(code_mep as char(10))+'/' + cast(code_tep as char(10)))  in  ( select (cast(code_g as char(10))+'/' + cast(code_k as char(10))+'/' + cast(code_m as char(10))+'/' + cast(code_t as char(10))) from tafsili_hasab where salmali='" & salmaliText & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ) ) " & _
                "or  ((cast(code_gep as char(10))+'/' + cast(code_kep as char(10))+'/' + cast(code_mep as char(10))+'/' + '0')  in  ( select (cast(code_g as char(10))+'/' + cast(code_k as char(10))+'/' + cast(code_m as char(10))+'/' + '0') from moein_hasab where salmali='" & salmaliText & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ) ) "

            str &= " union SELECT code_galalhasabh,'14' FROM p_ep_hasab where " & _
                "((cast(code_galalhasabh as char(10))+'/' + cast(code_kalalhasabh as char(10))+'/' + cast(code_malalhasabh as char(10))+'/' + cast(code_talalhasabh as char(10)))  in  ( select (cast(code_g as char(10))+'/' + cast(code_k as char(10))+'/' + cast(code_m as char(10))+'/' + cast(code_t as char(10))) from tafsili_hasab where salmali='" & salmaliText & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ) ) " & _
                "or  ((cast(code_galalhasabh as char(10))+'/' + cast(code_kalalhasabh as char(10))+'/' + cast(code_malalhasabh as char(10))+'/' + '0')  in  ( select (cast(code_g as char(10))+'/' + cast(code_k as char(10))+'/' + cast(code_m as char(10))+'/' + '0') from moein_hasab where salmali='" & salmaliText & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ) ) "

            str &= " union SELECT code_galalhasabe,'15' FROM p_ep_hasab where " & _
                "((cast(code_galalhasabe as char(10))+'/' + cast(code_kalalhasabe as char(10))+'/' + cast(code_malalhasabe as char(10))+'/' + cast(code_talalhasabe as char(10)))  in  ( select (cast(code_g as char(10))+'/' + cast(code_k as char(10))+'/' + cast(code_m as char(10))+'/' + cast(code_t as char(10))) from tafsili_hasab where salmali='" & salmaliText & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ) ) " & _
                "or  ((cast(code_galalhasabe as char(10))+'/' + cast(code_kalalhasabe as char(10))+'/' + cast(code_malalhasabe as char(10))+'/' + '0')  in  ( select (cast(code_g as char(10))+'/' + cast(code_k as char(10))+'/' + cast(code_m as char(10))+'/' + '0') from moein_hasab where salmali='" & salmaliText & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ) ) "
        End If

        ' If no table branch was built, the sanad2 query stands alone with tag '16'. Otherwise it
        ' is joined with UNION and tagged '17', because a query cannot begin with UNION.
        If str = "" Then
            str &= "  select code_g,'16' from sanad2 where noe_atf like 's%'  and  salmali='" & salmaliText & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'    "
        Else
            str &= " union select code_g,'17' from sanad2 where noe_atf like 's%'  and  salmali='" & salmaliText & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'    "
        End If

        If str <> "" Then
            Try
                ' Any failure while running the query, such as a syntax error or a lost
                ' connection, makes the function return False.
                dt = objDbfunctions.FunQry(str, ClsFunction.DataType.DataTable)
            Catch ex As Exception
                Return False
            End Try

            If dt.Rows.Count > 0 Then

            End If
        End If

        hazf_mojaz = True

        Return hazf_mojaz
    End Function

#End Region

#Region "sabt"

    ''' <summary>
    ''' Runs sql on a new command over the ClsFunction.setcon() connection and returns the result as
    ''' a DataTable. values holds alternating parameter names and values. The insert and update
    ''' calls in sabt go through here too, and they get back an empty table.
    ''' </summary>
    Private Function QryTable(ByVal sql As String, ByVal ParamArray values() As Object) As DataTable
        Dim cmdq As New SqlClient.SqlCommand(sql, ClsFunction.setcon())
        ' Reads the array in pairs. With four items n takes 0 and 2. With five items the loop
        ' stops at 3, so n is still 0 and 2 and the unpaired last item is ignored.
        For n As Integer = 0 To values.Length - 2 Step 2
            cmdq.Parameters.AddWithValue(CStr(values(n)), values(n + 1))
        Next
        Dim tb As New DataTable
        ' Fill opens the connection if it is closed and returns it to that state afterwards. The
        ' Using block disposes the adapter once the table is filled.
        Using da As New SqlClient.SqlDataAdapter(cmdq)
            da.Fill(tb)
        End Using
        Return tb
    End Function

    ''' <summary>The organisation filter every p_sal_mali query of this form carries.</summary>
    Private Const OrgWhere As String = " code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy "

    ''' <summary>
    ''' Puts the five organisation parameter pairs first, then appends any extra name/value pairs
    ''' the caller passes. The result matches OrgWhere and is ready for QryTable.
    ''' </summary>
    Private Function OrgValues(ByVal ParamArray more() As Object) As Object()
        Dim l As New List(Of Object)(New Object() {"@code_a", set_data.code_a, "@code_sh", set_data.code_sh, "@code_b", set_data.code_b, "@code_da", set_data.code_da, "@code_dy", set_data.code_dy})
        l.AddRange(more)
        Return l.ToArray()
    End Function

    Private Function max_code() As Integer
        ' Adds one to the organisation's highest code. If the organisation has no years yet, max
        ' returns NULL, ToString gives an empty string and Val turns it into 0, so the first code
        ' is 1; a highest code of 41 gives 42.
        Dim m_c As Integer = CInt(Val(QryTable("SELECT max(code) FROM p_sal_mali where " & OrgWhere, OrgValues()).Rows(0)(0).ToString)) + 1
        ' A result above six digits wraps to 0.
        If m_c > 999999 Then m_c = 0
        Return m_c
    End Function

    ''' <summary>
    ''' Loads every year of the organisation into the grid, newest start date (shoro) first.
    ''' </summary>
    Public Sub dg_show()
        dt = QryTable("SELECT code,name,shoro,payan,code_sale_gabl from p_sal_mali where " & OrgWhere & " ORDER BY shoro DESC", OrgValues())
        ' Columns are not generated from the table. The first four existing columns are bound by
        ' name, so code_sale_gabl is fetched but not shown in them. If the grid has fewer than
        ' four columns, none of them is bound.
        DataGridView1.AutoGenerateColumns = False
        DataGridView1.DataSource = dt
        If DataGridView1.Columns.Count >= 4 Then
            DataGridView1.Columns(0).DataPropertyName = "code"
            DataGridView1.Columns(1).DataPropertyName = "name"
            DataGridView1.Columns(2).DataPropertyName = "shoro"
            DataGridView1.Columns(3).DataPropertyName = "payan"
        End If
        ' CurrentRow is Nothing when the grid is empty; the exception that causes is swallowed, so
        ' only the highlight is cleared.
        Try
            DataGridView1.CurrentRow.Selected = False
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>Empties the code box (which reloads the fields for a new year) and refreshes the grid.</summary>
    Private Sub reset()
        ' Setting a space and then clearing changes the text twice, so the box's change handling
        ' runs even when the box was already empty.
        TextBoxX1.Text = " "
        TextBoxX1.Clear()
        dg_show()
        TextBoxX2.Focus()
    End Sub

    ''' <summary>False, with a message, when another payroll year of this organisation has the same name.</summary>
    Private Function sabt_error() As Boolean
        ' code<>@code leaves out the record being edited. For a new year the box is empty, so Val
        ' gives 0 and every stored code is compared against the name.
        If QryTable("SELECT code FROM p_sal_mali where code<>@code and name=@name and " & OrgWhere, OrgValues("@code", Val(TextBoxX1.Text), "@name", Trim(TextBoxX2.Text))).Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "اطلاعات فوق قبلا ثبت شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBoxX2.Focus()
            TextBoxX2.SelectAll()
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Saves the payroll year (p_sal_mali) under the code in TextBoxX1, or a new code when it is
    ''' empty: insert when the organisation has no year with that code, else update. Form_salmali
    ''' calls it on the hidden default instance after saving the accounting year, so the payroll
    ''' module gets the same year; the question is asked only when the form is on screen.
    ''' </summary>
    Public Sub sabt()
        ' Also stops a call on the hidden default instance while the save button is disabled, so
        ' no other check runs.
        If Not SaveToolStripButton.Enabled Then Exit Sub
        ' The checks run in order: name, start date, end date, date order, then duplicate name.
        ' The first one that fails shows its message, focuses its box and ends the save.
        If Trim(TextBoxX2.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا نام دوره را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBoxX2.Focus()
            Exit Sub
        End If
        ' A date is accepted only when shamsi_to_miliadi.tabdil turns the trimmed text into
        ' something IsDate accepts.
        If Not IsDate(shamsi_to_miliadi.tabdil(Trim(TextBoxX3.Text))) Then
            Pmsgbox.ShowMessage(1, "لطفا تاریخ را صحیح وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBoxX3.Focus()
            Exit Sub
        End If
        If Not IsDate(shamsi_to_miliadi.tabdil(Trim(TextBoxX4.Text))) Then
            Pmsgbox.ShowMessage(1, "لطفا تاریخ را صحیح وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBoxX4.Focus()
            Exit Sub
        End If
        ' Compares the dates as text, which matches date order only when both use the same
        ' zero-padded layout. For example, 1402/01/01 against 1402/12/29 is not greater, so the
        ' save goes on.
        If Trim(TextBoxX3.Text) > Trim(TextBoxX4.Text) Then
            Pmsgbox.ShowMessage(1, "تاریخ پایان دوره نمی تواند کوچکتر از تاریخ شروع باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBoxX4.Focus()
            Exit Sub
        End If
        ' sabt_error has already shown its own message and set focus when it returns False.
        If Not sabt_error() Then Exit Sub

        ' An empty box means a new year coded from max_code. Otherwise the typed code is kept, and
        ' Val ignores anything after the leading number.
        If Trim(TextBoxX1.Text) = "" Then
            cod = max_code()
        Else
            cod = CInt(Val(TextBoxX1.Text))
        End If
        ' The confirmation appears only when the form is on screen. A hidden call saves without
        ' asking.
        If Me.Visible AndAlso Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات فوق ثبت شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then Exit Sub

        ' The previous year is the one named in the combo, if any.
        Dim gabl As DataTable = QryTable("select code from p_sal_mali where name=@name and " & OrgWhere, OrgValues("@name", Trim(ComboBox1.Text)))
        ' The previous year code is 0 when the combo is blank or no year of the organisation has
        ' that name. And evaluates both tests, but If only reads Rows(0) when both hold.
        code_sale_gabl = If(gabl.Rows.Count > 0 And Trim(ComboBox1.Text) <> "", CInt(Val(gabl.Rows(0)(0).ToString)), 0)

        ' One parameter set serves both the insert and the update. A previous year code of 0 is
        ' stored as DBNull rather than 0.
        Dim values As Object() = OrgValues("@code", cod, "@name", Trim(TextBoxX2.Text), "@shoro", Trim(TextBoxX3.Text), "@payan", Trim(TextBoxX4.Text), _
                                           "@code_sale_gabl", If(code_sale_gabl = 0, CObj(DBNull.Value), CObj(code_sale_gabl)))
        ' The year is inserted when the organisation has no row with this code and updated
        ' otherwise. In both cases sabt is set to 1 and flag to 0.
        If QryTable("SELECT code FROM p_sal_mali where code=@code and " & OrgWhere, OrgValues("@code", cod)).Rows.Count < 1 Then
            QryTable("insert into p_sal_mali(code,name,shoro,payan,code_sale_gabl,sabt,flag,code_a,code_sh,code_b,code_da,code_dy) values(@code,@name,@shoro,@payan,@code_sale_gabl,1,0,@code_a,@code_sh,@code_b,@code_da,@code_dy)", values)
        Else
            ' The update filters by code and organisation, so a year with the same code in another
            ' organisation is left alone.
            QryTable("update p_sal_mali set name=@name,shoro=@shoro,payan=@payan,code_sale_gabl=@code_sale_gabl,sabt=1,flag=0 where code=@code and " & OrgWhere, values)
        End If

        ' The assigned code is reported only for a new year saved while the form is visible,
        ' because only then was the code generated rather than typed.
        If Me.Visible And Trim(TextBoxX1.Text) = "" Then Pmsgbox.ShowMessage(1, "اطلاعات فوق با کد " & cod & " ثبت شد", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        ' Runs after every completed save, visible or hidden, so the grid and code box always
        ' reflect the stored data.
        reset()
    End Sub

#End Region

End Class
