Option Compare Text
Imports System.Data.SqlClient

Partial Public Class Form_Entekhabe_Hesab_koli

    ''' <summary>
    ''' One list of the chart for the account pickers (this form and Form_Entekhabe_Hesab), for the
    ''' chosen fiscal year and organisation. Every list has the columns entakab reads by position:
    ''' 0 the code as shown, 1 the name, 2 to 5 the g, k, m and t levels (for the linked-group
    ''' lists: 2 the group), 6 the nature or budget code, 7 the description, 8 the second t level.
    ''' kind: g (groups), k (kol), m (moein), t1 (tafsili), t2 (tafsili2), mh (cost centres),
    ''' gv / zgv (linked groups / sub-groups), gvl / zgvl (the same, as linked to accounts in
    ''' ertabat_groh_vabaste / ertabat_zirgroh_vabaste). filters is the callers' " and ..." text
    ''' on the list's columns (code_h, name_k, name_m, code_groh, name_groh, code_zirgroh, ...).
    ''' </summary>
    Friend Shared Function HesabList(ByVal kind As String, ByVal filters As String) As DataTable
        Dim src As String = ""
        Dim cols As String = ""
        Dim order As String = ""
        Dim org As String = " salmali=@p0 and code_a=@p1 and code_sh=@p2 and code_b=@p3 and code_da=@p4 and code_dy=@p5 "
        Dim orgJoin As String = " and x.salmali=e.salmali and x.code_a=e.code_a and x.code_sh=e.code_sh and x.code_b=e.code_b and x.code_da=e.code_da and x.code_dy=e.code_dy "
        Select Case kind
            Case "g"
                src = "select code_g, name_g, noe_h, sharh, salmali, code_a, code_sh, code_b, code_da, code_dy from goroh_hasab"
                cols = "code_g, name_g, code_g as g, 0 as code_k, 0 as code_m, 0 as code_t, noe_h, sharh, 0 as code_t2"
                order = "code_g"
            Case "k"
                src = "select code_h, name_k, code_g, code_k, mahiat_h, sharh, salmali, code_a, code_sh, code_b, code_da, code_dy from kol_hasab"
                cols = "code_h, name_k, code_g, code_k, 0 as code_m, 0 as code_t, mahiat_h, sharh, 0 as code_t2"
                order = "code_g, code_k"
            Case "m"
                src = "select code_h, name_m, code_g, code_k, code_m, maheat_h, sharh, salmali, code_a, code_sh, code_b, code_da, code_dy from moein_hasab"
                cols = "code_h, name_m, code_g, code_k, code_m, 0 as code_t, maheat_h, sharh, 0 as code_t2"
                order = "code_g, code_k, code_m"
            Case "t1"
                src = "select code_h, name_t, code_g, code_k, code_m, code_t, maheat_h, sharh, salmali, code_a, code_sh, code_b, code_da, code_dy from tafsili_hasab"
                cols = "code_h, name_t, code_g, code_k, code_m, code_t, maheat_h, sharh, 0 as code_t2"
                order = "code_g, code_k, code_m, code_t"
            Case "t2"
                src = "select code_h, name_t2, code_g, code_k, code_m, code_t, code_t2, maheat_h, sharh, salmali, code_a, code_sh, code_b, code_da, code_dy from tafsili_hasab2"
                cols = "code_h, name_t2, code_g, code_k, code_m, code_t, maheat_h, sharh, code_t2"
                order = "code_g, code_k, code_m, code_t, code_t2"
            Case "mh"
                src = "select code_m, name_m, gofl, sharh, salmali, code_a, code_sh, code_b, code_da, code_dy from markaz_hazene"
                cols = "code_m, name_m, 0 as code_g, 0 as code_k, code_m as m, 0 as code_t, gofl, sharh, 0 as code_t2"
                order = "code_m"
            Case "gv"
                src = "select code_m as code_groh, name_m as name_groh, name_m, code_boje, sharh, salmali, code_a, code_sh, code_b, code_da, code_dy from groh_vabaste"
                cols = "code_groh, name_groh, 0 as code_g, 0 as code_k, 0 as code_m, 0 as code_t, code_boje, sharh, 0 as code_t2"
                order = "code_groh"
            Case "gvl"
                src = "select distinct e.code_groh, x.name_m as name_groh, x.name_m, e.code_g, e.code_k, e.code_m, e.code_t, e.code_t2, x.code_boje, x.sharh, e.ertabat, e.salmali, e.code_a, e.code_sh, e.code_b, e.code_da, e.code_dy" &
                      " from ertabat_groh_vabaste as e inner join groh_vabaste as x on x.code_m=e.code_groh" & orgJoin
                cols = "code_groh, name_groh, code_g, code_k, code_m, code_t, code_boje, sharh, code_t2"
                order = "code_groh"
                org = org & " and ertabat>0 "
            Case "zgv"
                ' A sub-group of level 1 to 3 shows the code of its own level.
                src = "select case when code_m3>0 then code_m3 when code_m2>0 then code_m2 when code_m1>0 then code_m1 else code_m end as code_zirgroh," &
                      " name_m, code_groh, code_m, code_m1, code_m2, code_m3, code_boje, sharh, salmali, code_a, code_sh, code_b, code_da, code_dy from zirgroh_vabaste"
                cols = "code_zirgroh, name_m, code_groh, code_m, code_m1, code_m2, code_m3, code_boje, sharh"
                order = "code_groh, code_m, code_m1, code_m2, code_m3"
            Case "zgvl"
                src = "select distinct e.code_zirgroh, x.name_m, e.code_groh, e.code_g, e.code_k, e.code_m, e.code_t, e.code_t2, e.code_m1, e.code_m2, e.code_m3, x.code_boje, e.ertabat, e.salmali, e.code_a, e.code_sh, e.code_b, e.code_da, e.code_dy" &
                      " from ertabat_zirgroh_vabaste as e inner join zirgroh_vabaste as x on x.code_groh=e.code_groh and x.code_m=e.code_zirgroh and x.code_m1=e.code_m1 and x.code_m2=e.code_m2 and x.code_m3=e.code_m3" & orgJoin
                cols = "code_zirgroh, name_m, code_groh, code_g, code_k, code_m, code_t, code_boje, code_t2"
                order = "code_groh, code_zirgroh"
                org = org & " and ertabat>0 "
            Case Else
                Return New DataTable
        End Select

        Dim sql As String = "select " & cols & " from (" & src & ") as a where " & org & filters & " order by " & order
        Dim table As New DataTable
        ' As ClsFunction.FunQry does for a table, a query that fails (a filter naming a column the
        ' list lacks) gives an empty list.
        Try
            Using cmd As New SqlCommand(sql, ClsFunction.setcon)
                cmd.Parameters.AddWithValue("@p0", Val(id_salmali))
                cmd.Parameters.AddWithValue("@p1", Trim(code_a & ""))
                cmd.Parameters.AddWithValue("@p2", Trim(code_sh & ""))
                cmd.Parameters.AddWithValue("@p3", Trim(code_b & ""))
                cmd.Parameters.AddWithValue("@p4", Trim(code_da & ""))
                cmd.Parameters.AddWithValue("@p5", Trim(code_dy & ""))
                Using da As New SqlDataAdapter(cmd)
                    da.Fill(table)
                End Using
            End Using
        Catch ex As Exception
            objDbfunctions.strerr = ex.ToString
        End Try
        Return table
    End Function

    ''' <summary>
    ''' Shows one list in the grid and records which it is (noe_db_show), so that the search boxes
    ''' filter on that list's code and name columns. The grid takes its columns from the list.
    ''' </summary>
    Private Sub show_list(ByVal kind As String, ByVal filters As String)
        noe_db_show = kind
        Dim dt As DataTable = HesabList(kind, filters)
        DataGridView1.DataSource = Nothing
        DataGridView1.AutoGenerateColumns = True
        DataGridView1.DataSource = dt
        Try
            DataGridView1.CurrentCell = Nothing
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>True when the caller's condition ties the list to one account.</summary>
    Private Function ShartHesab() As Boolean
        Return InStr(shart_taraz_jam & "", "code_g") > 0
    End Function

    Private Sub db_goroh_show()
        show_list("g", s1 & s2)
    End Sub

    Private Sub db_kol_show()
        show_list("k", s1 & s2)
    End Sub

    Private Sub db_moein_show()
        show_list("m", s1 & s2 & code_m_h & shart_taraz_jam)
    End Sub

    Private Sub db_tafsili_show()
        show_list("t1", s1 & s2 & code_m_h & shart_taraz_jam)
    End Sub

    Private Sub db_tafsili2_show()
        show_list("t2", s1 & s2 & code_m_h & shart_taraz_jam)
    End Sub

    Private Sub groh_vabaste()
        Dim kind As String = "gv"
        If ShartHesab() Then kind = "gvl"
        show_list(kind, s1 & s2 & shart_taraz_jam)
        noe_db_show = "gv"
    End Sub

    Private Sub zir_groh_vabaste()
        Dim kind As String = "zgv"
        If ShartHesab() Then kind = "zgvl"
        show_list(kind, s1 & s2 & shart_taraz_jam)
        noe_db_show = "zgv"
    End Sub

    Private Sub markaz_hazine()
        show_list("mh", s1 & s2)
    End Sub

End Class
