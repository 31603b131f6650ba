' Creates or extends an accounting document from the rows ticked in Form_Kh_Mororetebarat.GridEX1.
' It first fixes the document number Ser and the starting article number r. When sabt_new is True,
' that means inserting a new sanad1 header with the next code_s. Otherwise it appends to the
' document selected in DataGridView2. It then writes sanad2 article rows, each optionally followed
' by copied sanad2markazhazine rows. With CheckBox1 clear, each ticked row is expanded through its
' Etebarat_hesab mapping rows; with it set, all ticked rows are summed per target account through
' Etebar_sabt. Every query is scoped by the form fields id_salmali, code_a, code_sh, code_b,
' code_da and code_dy, which must be set before the call.
Option Compare Text
Imports System.Data.SqlClient


Partial Public Class Form_sabt_sanada
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True only when control reaches the last statement. An early Exit Function or the
    ''' GoTo to the end label returns False, but rows already written by earlier commands stay in
    ''' the database, because each insert runs on its own command.
    ''' </summary>
    Private Function sabt_Form_Kh_etebar() As Boolean
        ' Ser is the code_s of the document receiving the articles. It is written into every new
        ' sanad2 and sanad2markazhazine row, and it is stamped into CodeSEtebar of the source
        ' articles.
        Dim Ser As Integer

        ' Receives the grouped Etebar_sabt totals in the summary branch; the per-row branch does
        ' not fill it.
        Dim dt As DataTable
        ' One adapter serves the two lookups of the edit branch and the code_s lookup of the new
        ' branch. Each Fill adds a table under its own name to ds, and the code reads results back
        ' by that name.
        Dim da As New SqlDataAdapter
        Dim ds As New DataSet
        da.SelectCommand = New SqlCommand
        ' ClsFunction.setcon() supplies the connection for these lookups; every SqlCommand created
        ' later makes its own call to setcon.
        da.SelectCommand.Connection = ClsFunction.setcon()

        Ser = 0
        ' r is the article number inside document Ser. It is incremented after every inserted
        ' sanad2 row, so numbers run on without gaps across all ticked rows and all mapping
        ' groups.
        Dim r As Integer = 0
        ' Assigning to the function name sets the return value early, so every path that leaves
        ' before the end reports False.
        sabt_Form_Kh_etebar = False
        ' Edit mode: new articles are appended to an existing document, and numbering continues
        ' after its highest r.
        If sabt_new = False Then
            ' With no document listed there is no CurrentRow to read. Jumping to the end label
            ' returns False without touching the database.
            If DataGridView2.Rows.Count < 1 Then
                GoTo ex
            End If
            ' The parameters are bound once and shared by both SELECTs below, because only
            ' CommandText changes between them. Cell 0 of the current DataGridView2 row holds the
            ' document's code_s.
            da.SelectCommand.Parameters.AddWithValue("@code_s", Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString))
            da.SelectCommand.Parameters.AddWithValue("@salmali", id_salmali)
            da.SelectCommand.Parameters.AddWithValue("@code_a", code_a)
            da.SelectCommand.Parameters.AddWithValue("@code_sh", code_sh)
            da.SelectCommand.Parameters.AddWithValue("@code_b", code_b)
            da.SelectCommand.Parameters.AddWithValue("@code_da", code_da)
            da.SelectCommand.Parameters.AddWithValue("@code_dy", code_dy)
            ' The highest article number of the selected document within the current scope. An
            ' aggregate without GROUP BY always yields exactly one row, holding NULL when the
            ' document has no articles.
            da.SelectCommand.CommandText = "SELECT max(r) FROM  sanad2  where code_s=@code_s and  salmali=@salmali" _
                 & "  and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy  "
            da.SelectCommand.CommandType = CommandType.Text
            da.Fill(ds, "sanad2")
            ' Reuses the parameter collection bound above for a second lookup on the header table,
            ' filled into ds under a separate name.
            da.SelectCommand.CommandText = "SELECT date_s FROM  sanad1  where code_s=@code_s and  salmali=@salmali" _
                 & "  and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy  "
            da.SelectCommand.CommandType = CommandType.Text
            da.Fill(ds, "sanad1")
            ' The new articles join the selected document, so Ser is taken from the same grid cell
            ' that fed @code_s. Val reads the leading digits of the text.
            Ser = Val(DataGridView2.CurrentRow.Cells(0).Value.ToString)
            ' Example: if the document's highest r is 7, numbering resumes at 8. With no articles,
            ' MAX returns NULL, DBNull's text holds no digits, Val yields 0 and r starts at 1.
            r = Val(ds.Tables("sanad2").Rows(0).Item(0).ToString) + 1
        End If
        ' New-document mode: a header row is inserted first, so the articles below have a code_s
        ' to belong to.
        If sabt_new = True Then
            ' Looks for the largest code_s already used in the same fiscal and organisational
            ' scope. The scope values are written into the SQL text inside quotes rather than
            ' bound as parameters.
            da.SelectCommand.CommandText = "SELECT max(code_s) FROM  sanad1   where  salmali='" & id_salmali _
                 & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  "
            da.SelectCommand.CommandType = CommandType.Text
            da.Fill(ds, "sanad11")
            ' The MAX query always returns one row, so this test passes. Example: a highest code_s
            ' of 14 gives Ser 15. With no documents yet, MAX is NULL, Val yields 0 and Ser becomes
            ' 1.
            If ds.Tables("sanad11").Rows.Count > 0 Then
                Ser = Val(ds.Tables("sanad11").Rows(0).Item(0).ToString) + 1
            Else
                Ser = 1
            End If
            ' The header insert uses its own command and its own connection from setcon. It is
            ' separate from the adapter above.
            Dim sql1 As New SqlCommand
            sql1.Connection = ClsFunction.setcon()

            sql1.CommandText = "insert into sanad1(salmali,code_s,date_s,sharh,taraz,sabt_m,sabt_g,code_a,code_sh,code_b,code_da,code_dy)values(@salmali,@code_s,@date_s,@sharh,@taraz,@sabt_m,@sabt_g,@code_a,@code_sh,@code_b,@code_da,@code_dy)"
            sql1.Parameters.AddWithValue("@salmali", id_salmali)
            sql1.Parameters.AddWithValue("@code_s", Ser)
            ' The document date is copied as trimmed text from the other form's TextboxX1, so that
            ' form must still be open and filled when this runs.
            sql1.Parameters.AddWithValue("@date_s", Trim(Form_Kh_Mororetebarat.TextboxX1.Text))
            ' The header starts with an empty sharh and fixed flags: taraz True, sabt_m from the
            ' form field SabtSanadN, sabt_g False.
            sql1.Parameters.AddWithValue("@sharh", "")
            sql1.Parameters.AddWithValue("@taraz", True)
            sql1.Parameters.AddWithValue("@sabt_m", SabtSanadN)
            sql1.Parameters.AddWithValue("@sabt_g", False)
            sql1.Parameters.AddWithValue("@code_a", code_a)
            sql1.Parameters.AddWithValue("@code_sh", code_sh)
            sql1.Parameters.AddWithValue("@code_b", code_b)
            sql1.Parameters.AddWithValue("@code_da", code_da)
            sql1.Parameters.AddWithValue("@code_dy", code_dy)


            ' If the header cannot be inserted, the exception is discarded and the function
            ' returns False before any article is written.
            Try
                sql1.ExecuteNonQuery()
            Catch ex2 As Exception
                Exit Function
            End Try
            ' After the header exists, its Atf column is set to the same number as code_s. The
            ' statement goes through objDbfunctions.FunQry as literal SQL text, and the returned
            ' table is not read.
            objDbfunctions.FunQry("update sanad1 set Atf='" & Ser & "'  where code_s='" & Ser & "' and salmali='" & id_salmali & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ", ClsFunction.DataType.DataTable)
            Ser = Val(Ser)
            ' Articles of a brand-new document are numbered from 1.
            r = 1
        End If


        Dim dt_code_hesab As New DataTable
        dt_code_hesab = objDbfunctions.FunQry(" select * from samat where sabtdaramadriz='0' and  code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)
        dt = New DataTable
        ' Per-row mode: each ticked grid row is turned into one article per matching
        ' Etebarat_hesab mapping. Six groups are taken in a fixed order: form 1, 2, 3, each with
        ' taraf 1 then taraf 2.
        If Form_Kh_Mororetebarat.CheckBox1.Checked = False Then
            Dim i As Integer
            Dim tf As Boolean
            Dim str1 As String
            i = 0
            str1 = ""
            ' Every row of GridEX1 is visited, and cell 11 decides whether it takes part. Cells 0
            ' and 2 of a row identify its source article (code_s and r), and cells 12 to 16 give
            ' its g, k, m, t and t2 account codes.
            For i = 0 To Form_Kh_Mororetebarat.GridEX1.RowCount - 1
                ' The Try covers one grid row. The Catch at the end of the loop decides whether a
                ' failure skips that row or ends the whole function.
                Try
                    ' tf is cleared before the conversion, so a cell that CBool cannot read leaves
                    ' tf False. The Catch then moves on to the next row instead of returning
                    ' False.
                    tf = False
                    tf = CBool(Form_Kh_Mororetebarat.GridEX1.GetRow(i).Cells(11).Value)
                    If tf = True Then


                        Dim dt_g As New DataTable
                        Dim dt_k As New DataTable
                        Dim dt_m As New DataTable
                        Dim dt_t As New DataTable
                        Dim dt_t2 As New DataTable
                        Dim Dt_code_hasab As New DataTable
                        Dim dt_etebar_Name_hesab As New DataTable

                        ' Fetches the mapping rows for form 1, taraf 1 whose source codes equal
                        ' the grid row's g, k, m, t and t2. Correlated subqueries into code_hasab
                        ' add the account code and name for the source codes (code_h, name_h) and
                        ' for the target codes g_m to t2_m (code_hv_ma, name_hv_ma). Each subquery
                        ' must match at most one code_hasab row, or the whole query fails.
                        dt_g = objDbfunctions.FunQry(" select *,'' as code_hv,'' as code_hv_m,'' as name_hv,'' as name_hv_m,(select code_h from code_hasab where a.code_dy=code_dy and a.salmali=salmali and a.g=code_g and a.k=code_k  and a.m=code_m  and a.t=code_t  and a.t2=code_t2  ) as  code_h,(select name_m from code_hasab where a.code_dy=code_dy and a.salmali=salmali and a.g=code_g and a.k=code_k  and a.m=code_m  and a.t=code_t  and a.t2=code_t2  ) as  name_h,(select code_h from code_hasab where a.code_dy=code_dy and a.salmali=salmali and a.g_m=code_g and a.k_m=code_k  and a.m_m=code_m  and a.t_m=code_t  and a.t2_m=code_t2  ) as  code_hv_ma,(select name_m from code_hasab where a.code_dy=code_dy and a.salmali=salmali and a.g_m=code_g and a.k_m=code_k  and a.m_m=code_m  and a.t_m=code_t  and a.t2_m=code_t2  ) as  name_hv_ma  from    Etebarat_hesab as a  where  g=" & Val(Form_Kh_Mororetebarat.GridEX1.GetRow(i).Cells(12).Value.ToString) & " and  k= " & Val(Form_Kh_Mororetebarat.GridEX1.GetRow(i).Cells(13).Value.ToString) & " and m= " & Val(Form_Kh_Mororetebarat.GridEX1.GetRow(i).Cells(14).Value.ToString) & " and t= " & Val(Form_Kh_Mororetebarat.GridEX1.GetRow(i).Cells(15).Value.ToString) & " and t2= " & Val(Form_Kh_Mororetebarat.GridEX1.GetRow(i).Cells(16).Value.ToString) & " and form = (1) and taraf =(1) and salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   ", ClsFunction.DataType.DataTable)

                        ' A grid row with no mapping for this form and taraf simply adds no
                        ' articles in this group.
                        If dt_g.Rows.Count > 0 Then

                            ' One sanad2 article per mapping row. All of them share Ser and take
                            ' consecutive r values.
                            For i1 = 0 To dt_g.Rows.Count - 1
                                ' A fresh command and a fresh setcon connection are created for
                                ' every article insert.
                                Dim sql2 As New SqlCommand
                                sql2.Connection = ClsFunction.setcon()

                                sql2.CommandText = "insert into sanad2(salmali,code_s,r,code_h,code_g,code_k,code_m,code_t,code_mh,sharh_articl,mab_bad,mab_bas,code_h_m,sh_fish,code_a,code_sh,code_b,code_da,code_dy,code_t2,code_goroh,code_zirgoroh,sh_atf,noe_atf,CodeSEtebar,code_m1,code_m2,code_m3)values(@salmali,@code_s,@r,@code_h,@code_g,@code_k,@code_m,@code_t,@code_mh,@sharh_articl,@mab_bad,@mab_bas,@code_h_m,@sh_fish,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_t2,@code_goroh,@code_zirgoroh,@sh_atf,@noe_atf,@CodeSEtebar,@code_m1,@code_m2,@code_m3)"
                                sql2.Parameters.AddWithValue("@salmali", id_salmali)
                                sql2.Parameters.AddWithValue("@code_s", Ser)
                                sql2.Parameters.AddWithValue("@r", r)
                                ' The article's account is the target account looked up through
                                ' g_m to t2_m. If code_hasab has no such account, code_hv_ma is
                                ' NULL, the String conversion throws, and the Catch returns False.
                                sql2.Parameters.AddWithValue("@code_h", Trim(dt_g.Rows(i1).Item("code_hv_ma")))
                                ' The stored g, k, m, t and t2 codes come from the mapping's
                                ' target columns, not from the grid row.
                                sql2.Parameters.AddWithValue("@code_g", Val(dt_g.Rows(i1).Item("g_m")))
                                sql2.Parameters.AddWithValue("@code_k", Val(dt_g.Rows(i1).Item("k_m")))
                                sql2.Parameters.AddWithValue("@code_m", Val(dt_g.Rows(i1).Item("m_m")))
                                sql2.Parameters.AddWithValue("@code_t", Val(dt_g.Rows(i1).Item("t_m")))
                                ' This test appears eight times per mapping row in each of the six
                                ' groups. It requires cell 13 (k) of the grid row to be above 1
                                ' and the target not to start 6,7,1 or 6,8,1. VB's And evaluates
                                ' every operand. Every copy must stay identical, or an article's
                                ' fields could disagree with its copied sanad2markazhazine rows.
                                If Val(Form_Kh_Mororetebarat.GridEX1.GetRow(i).Cells(13).Value.ToString) > 1 And Not (Val(dt_g.Rows(i1).Item("g_m")) = 6 And Val(dt_g.Rows(i1).Item("k_m")) = 7 And Val(dt_g.Rows(i1).Item("m_m")) = 1) And Not (Val(dt_g.Rows(i1).Item("g_m")) = 6 And Val(dt_g.Rows(i1).Item("k_m")) = 8 And Val(dt_g.Rows(i1).Item("m_m")) = 1) Then
                                    ' When the test passes, code_mh is copied from cell 5 of the
                                    ' grid row; otherwise it is 0.
                                    sql2.Parameters.AddWithValue("@code_mh", Val(Form_Kh_Mororetebarat.GridEX1.GetRow(i).Cells(5).Value.ToString))
                                Else
                                    sql2.Parameters.AddWithValue("@code_mh", 0)
                                End If
                                ' Form 1 articles carry this fixed description text; the form 2
                                ' and form 3 groups below use a different fixed text.
                                sql2.Parameters.AddWithValue("@sharh_articl", "بابت تامین اعتبار")
                                ' For taraf 1, grid cell 9 goes to mab_bad and cell 10 to mab_bas.
                                ' The amounts are passed as trimmed text and converted to the
                                ' column type by the server.
                                sql2.Parameters.AddWithValue("@mab_bad", Trim(Form_Kh_Mororetebarat.GridEX1.GetRow(i).Cells(9).Value.ToString))
                                sql2.Parameters.AddWithValue("@mab_bas", Trim(Form_Kh_Mororetebarat.GridEX1.GetRow(i).Cells(10).Value.ToString))
                                ' code_h_m and sh_fish are always 0 for articles created here.
                                sql2.Parameters.AddWithValue("@code_h_m", 0)
                                sql2.Parameters.AddWithValue("@sh_fish", 0)
                                sql2.Parameters.AddWithValue("@code_a", code_a)
                                sql2.Parameters.AddWithValue("@code_sh", code_sh)
                                sql2.Parameters.AddWithValue("@code_b", code_b)
                                sql2.Parameters.AddWithValue("@code_da", code_da)
                                sql2.Parameters.AddWithValue("@code_dy", code_dy)
                                sql2.Parameters.AddWithValue("@code_t2", Val(dt_g.Rows(i1).Item("t2_m")))


                                ' The group code 28 and the subgroup from cell 18 are set only
                                ' when the shared test passes. Otherwise both stay 0, and no
                                ' sanad2markazhazine rows are copied for this article.
                                If Val(Form_Kh_Mororetebarat.GridEX1.GetRow(i).Cells(13).Value.ToString) > 1 And Not (Val(dt_g.Rows(i1).Item("g_m")) = 6 And Val(dt_g.Rows(i1).Item("k_m")) = 7 And Val(dt_g.Rows(i1).Item("m_m")) = 1) And Not (Val(dt_g.Rows(i1).Item("g_m")) = 6 And Val(dt_g.Rows(i1).Item("k_m")) = 8 And Val(dt_g.Rows(i1).Item("m_m")) = 1) Then
                                    sql2.Parameters.AddWithValue("@code_goroh", 28)
                                    sql2.Parameters.AddWithValue("@code_zirgoroh", Val(Form_Kh_Mororetebarat.GridEX1.GetRow(i).Cells(18).Value.ToString))
                                Else
                                    sql2.Parameters.AddWithValue("@code_goroh", 0)
                                    sql2.Parameters.AddWithValue("@code_zirgoroh", 0)
                                End If

                                ' In per-row mode, the new articles store CodeSEtebar 0 and the
                                ' fixed noe_atf text; only the source articles receive Ser, at the
                                ' end of the row.
                                sql2.Parameters.AddWithValue("@sh_atf", 0)
                                sql2.Parameters.AddWithValue("@noe_atf", "مروراعتبارات")
                                sql2.Parameters.AddWithValue("@CodeSEtebar", 0)
                                ' Cells 26, 27 and 28 of the grid row fill code_m1 to code_m3
                                ' under the same test, matching the values the copied
                                ' sanad2markazhazine rows bring along.
                                If Val(Form_Kh_Mororetebarat.GridEX1.GetRow(i).Cells(13).Value.ToString) > 1 And Not (Val(dt_g.Rows(i1).Item("g_m")) = 6 And Val(dt_g.Rows(i1).Item("k_m")) = 7 And Val(dt_g.Rows(i1).Item("m_m")) = 1) And Not (Val(dt_g.Rows(i1).Item("g_m")) = 6 And Val(dt_g.Rows(i1).Item("k_m")) = 8 And Val(dt_g.Rows(i1).Item("m_m")) = 1) Then
                                    sql2.Parameters.AddWithValue("@code_m1", Val(Form_Kh_Mororetebarat.GridEX1.GetRow(i).Cells(26).Value.ToString))
                                    sql2.Parameters.AddWithValue("@code_m2", Val(Form_Kh_Mororetebarat.GridEX1.GetRow(i).Cells(27).Value.ToString))
                                    sql2.Parameters.AddWithValue("@code_m3", Val(Form_Kh_Mororetebarat.GridEX1.GetRow(i).Cells(28).Value.ToString))

                                Else
                                    sql2.Parameters.AddWithValue("@code_m1", 0)
                                    sql2.Parameters.AddWithValue("@code_m2", 0)
                                    sql2.Parameters.AddWithValue("@code_m3", 0)
                                End If
                                ' If this insert throws, control reaches the Catch with tf True
                                ' and the function returns False. Articles inserted before it
                                ' remain.
                                sql2.ExecuteNonQuery()

                                ' Copies every sanad2markazhazine row of the source article
                                ' (code_s from cell 0, r from cell 2) onto the new article (Ser,
                                ' r). It forces code_goroh to 28 and stores ABS(mab). Example:
                                ' source amounts -250 and 100 become 250 and 100. This runs before
                                ' r is incremented, so the copies point at the article just
                                ' inserted.
                                If Val(Form_Kh_Mororetebarat.GridEX1.GetRow(i).Cells(13).Value.ToString) > 1 And Not (Val(dt_g.Rows(i1).Item("g_m")) = 6 And Val(dt_g.Rows(i1).Item("k_m")) = 7 And Val(dt_g.Rows(i1).Item("m_m")) = 1) And Not (Val(dt_g.Rows(i1).Item("g_m")) = 6 And Val(dt_g.Rows(i1).Item("k_m")) = 8 And Val(dt_g.Rows(i1).Item("m_m")) = 1) Then
                                    objDbfunctions.FunQry("insert into sanad2markazhazine select " & Trim(id_salmali) & " as  salmali,  " & Ser & " as  code_s, '" & Val(r) & "' as r, '" & code_a & "' as code_a,'" & code_sh & "' as  code_sh, '" & code_b & "' as  code_b, '" & code_da & "' as code_da, '" & code_dy & "' as code_dy, 28 as  code_goroh,  code_zirgoroh,  ABS(mab) as mab,  code_m1,  code_m2,  code_m3 from sanad2markazhazine where  r=" & Val(Form_Kh_Mororetebarat.GridEX1.GetRow(i).Cells(2).Value.ToString) & " and   code_s=" & Val(Form_Kh_Mororetebarat.GridEX1.GetRow(i).Cells(0).Value.ToString) & " and salmali='" & id_salmali & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ", ClsFunction.DataType.DataTable)
                                End If


                                ' Example: r starts at 1, and the grid row's mappings give two
                                ' taraf 1 rows and one taraf 2 row for form 1. Those articles get
                                ' r 1, 2 and 3, and the next group continues at 4.
                                r = r + 1
                            Next
                        End If
                        ' Same lookup for form 1, taraf 2. The articles below reverse the debit
                        ' and credit columns and store negative cost-center amounts.
                        dt_g = objDbfunctions.FunQry(" select *,'' as code_hv,'' as code_hv_m,'' as name_hv,'' as name_hv_m,(select code_h from code_hasab where a.code_dy=code_dy and a.salmali=salmali and a.g=code_g and a.k=code_k  and a.m=code_m  and a.t=code_t  and a.t2=code_t2  ) as  code_h,(select name_m from code_hasab where a.code_dy=code_dy and a.salmali=salmali and a.g=code_g and a.k=code_k  and a.m=code_m  and a.t=code_t  and a.t2=code_t2  ) as  name_h,(select code_h from code_hasab where a.code_dy=code_dy and a.salmali=salmali and a.g_m=code_g and a.k_m=code_k  and a.m_m=code_m  and a.t_m=code_t  and a.t2_m=code_t2  ) as  code_hv_ma,(select name_m from code_hasab where a.code_dy=code_dy and a.salmali=salmali and a.g_m=code_g and a.k_m=code_k  and a.m_m=code_m  and a.t_m=code_t  and a.t2_m=code_t2  ) as  name_hv_ma  from    Etebarat_hesab as a  where  g=" & Val(Form_Kh_Mororetebarat.GridEX1.GetRow(i).Cells(12).Value.ToString) & " and  k= " & Val(Form_Kh_Mororetebarat.GridEX1.GetRow(i).Cells(13).Value.ToString) & " and m= " & Val(Form_Kh_Mororetebarat.GridEX1.GetRow(i).Cells(14).Value.ToString) & " and t= " & Val(Form_Kh_Mororetebarat.GridEX1.GetRow(i).Cells(15).Value.ToString) & " and t2= " & Val(Form_Kh_Mororetebarat.GridEX1.GetRow(i).Cells(16).Value.ToString) & " and form = (1) and taraf =(2) and salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   ", ClsFunction.DataType.DataTable)
                        If dt_g.Rows.Count > 0 Then

                            For i1 = 0 To dt_g.Rows.Count - 1
                                Dim sql2 As New SqlCommand
                                sql2.Connection = ClsFunction.setcon()

                                sql2.CommandText = "insert into sanad2(salmali,code_s,r,code_h,code_g,code_k,code_m,code_t,code_mh,sharh_articl,mab_bad,mab_bas,code_h_m,sh_fish,code_a,code_sh,code_b,code_da,code_dy,code_t2,code_goroh,code_zirgoroh,sh_atf,noe_atf,CodeSEtebar,code_m1,code_m2,code_m3)values(@salmali,@code_s,@r,@code_h,@code_g,@code_k,@code_m,@code_t,@code_mh,@sharh_articl,@mab_bad,@mab_bas,@code_h_m,@sh_fish,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_t2,@code_goroh,@code_zirgoroh,@sh_atf,@noe_atf,@CodeSEtebar,@code_m1,@code_m2,@code_m3)"
                                sql2.Parameters.AddWithValue("@salmali", id_salmali)
                                sql2.Parameters.AddWithValue("@code_s", Ser)
                                sql2.Parameters.AddWithValue("@r", r)
                                ' As in the taraf 1 group, the account comes from code_hv_ma, and
                                ' a missing code_hasab match makes the insert fail.
                                sql2.Parameters.AddWithValue("@code_h", Trim(dt_g.Rows(i1).Item("code_hv_ma")))
                                sql2.Parameters.AddWithValue("@code_g", Val(dt_g.Rows(i1).Item("g_m")))
                                sql2.Parameters.AddWithValue("@code_k", Val(dt_g.Rows(i1).Item("k_m")))
                                sql2.Parameters.AddWithValue("@code_m", Val(dt_g.Rows(i1).Item("m_m")))
                                sql2.Parameters.AddWithValue("@code_t", Val(dt_g.Rows(i1).Item("t_m")))
                                If Val(Form_Kh_Mororetebarat.GridEX1.GetRow(i).Cells(13).Value.ToString) > 1 And Not (Val(dt_g.Rows(i1).Item("g_m")) = 6 And Val(dt_g.Rows(i1).Item("k_m")) = 7 And Val(dt_g.Rows(i1).Item("m_m")) = 1) And Not (Val(dt_g.Rows(i1).Item("g_m")) = 6 And Val(dt_g.Rows(i1).Item("k_m")) = 8 And Val(dt_g.Rows(i1).Item("m_m")) = 1) Then
                                    sql2.Parameters.AddWithValue("@code_mh", Val(Form_Kh_Mororetebarat.GridEX1.GetRow(i).Cells(5).Value.ToString))
                                Else
                                    sql2.Parameters.AddWithValue("@code_mh", 0)
                                End If
                                sql2.Parameters.AddWithValue("@sharh_articl", "بابت تامین اعتبار")
                                ' Taraf 2 swaps the columns: cell 9 goes to mab_bas and cell 10 to
                                ' mab_bad. Example: cell 9 = 500 and cell 10 = 0 give a 500 debit
                                ' in the taraf 1 article and a 500 credit here.
                                sql2.Parameters.AddWithValue("@mab_bas", Trim(Form_Kh_Mororetebarat.GridEX1.GetRow(i).Cells(9).Value.ToString))
                                sql2.Parameters.AddWithValue("@mab_bad", Trim(Form_Kh_Mororetebarat.GridEX1.GetRow(i).Cells(10).Value.ToString))
                                sql2.Parameters.AddWithValue("@code_h_m", 0)
                                sql2.Parameters.AddWithValue("@sh_fish", 0)
                                sql2.Parameters.AddWithValue("@code_a", code_a)
                                sql2.Parameters.AddWithValue("@code_sh", code_sh)
                                sql2.Parameters.AddWithValue("@code_b", code_b)
                                sql2.Parameters.AddWithValue("@code_da", code_da)
                                sql2.Parameters.AddWithValue("@code_dy", code_dy)
                                sql2.Parameters.AddWithValue("@code_t2", Val(dt_g.Rows(i1).Item("t2_m")))

                                ' Same shared test as the taraf 1 group. It decides the group code
                                ' 28, the subgroup from cell 18 and whether cost-center rows are
                                ' copied.
                                If Val(Form_Kh_Mororetebarat.GridEX1.GetRow(i).Cells(13).Value.ToString) > 1 And Not (Val(dt_g.Rows(i1).Item("g_m")) = 6 And Val(dt_g.Rows(i1).Item("k_m")) = 7 And Val(dt_g.Rows(i1).Item("m_m")) = 1) And Not (Val(dt_g.Rows(i1).Item("g_m")) = 6 And Val(dt_g.Rows(i1).Item("k_m")) = 8 And Val(dt_g.Rows(i1).Item("m_m")) = 1) Then
                                    sql2.Parameters.AddWithValue("@code_goroh", 28)
                                    sql2.Parameters.AddWithValue("@code_zirgoroh", Val(Form_Kh_Mororetebarat.GridEX1.GetRow(i).Cells(18).Value.ToString))
                                Else
                                    sql2.Parameters.AddWithValue("@code_goroh", 0)
                                    sql2.Parameters.AddWithValue("@code_zirgoroh", 0)
                                End If
                                sql2.Parameters.AddWithValue("@sh_atf", 0)
                                sql2.Parameters.AddWithValue("@noe_atf", "مروراعتبارات")
                                sql2.Parameters.AddWithValue("@CodeSEtebar", 0)

                                If Val(Form_Kh_Mororetebarat.GridEX1.GetRow(i).Cells(13).Value.ToString) > 1 And Not (Val(dt_g.Rows(i1).Item("g_m")) = 6 And Val(dt_g.Rows(i1).Item("k_m")) = 7 And Val(dt_g.Rows(i1).Item("m_m")) = 1) And Not (Val(dt_g.Rows(i1).Item("g_m")) = 6 And Val(dt_g.Rows(i1).Item("k_m")) = 8 And Val(dt_g.Rows(i1).Item("m_m")) = 1) Then
                                    sql2.Parameters.AddWithValue("@code_m1", Val(Form_Kh_Mororetebarat.GridEX1.GetRow(i).Cells(26).Value.ToString))
                                    sql2.Parameters.AddWithValue("@code_m2", Val(Form_Kh_Mororetebarat.GridEX1.GetRow(i).Cells(27).Value.ToString))
                                    sql2.Parameters.AddWithValue("@code_m3", Val(Form_Kh_Mororetebarat.GridEX1.GetRow(i).Cells(28).Value.ToString))

                                Else
                                    sql2.Parameters.AddWithValue("@code_m1", 0)
                                    sql2.Parameters.AddWithValue("@code_m2", 0)
                                    sql2.Parameters.AddWithValue("@code_m3", 0)
                                End If
                                sql2.ExecuteNonQuery()
                                If Val(Form_Kh_Mororetebarat.GridEX1.GetRow(i).Cells(13).Value.ToString) > 1 And Not (Val(dt_g.Rows(i1).Item("g_m")) = 6 And Val(dt_g.Rows(i1).Item("k_m")) = 7 And Val(dt_g.Rows(i1).Item("m_m")) = 1) And Not (Val(dt_g.Rows(i1).Item("g_m")) = 6 And Val(dt_g.Rows(i1).Item("k_m")) = 8 And Val(dt_g.Rows(i1).Item("m_m")) = 1) Then
                                    ' Same copy as for taraf 1, except that the amount is -1 times
                                    ' ABS(mab). Example: source amounts -250 and 100 become -250
                                    ' and -100, mirroring the swapped debit and credit.
                                    objDbfunctions.FunQry("insert into sanad2markazhazine select " & Trim(id_salmali) & " as  salmali,  " & Ser & " as  code_s, '" & Val(r) & "' as r, '" & code_a & "' as code_a,'" & code_sh & "' as  code_sh, '" & code_b & "' as  code_b, '" & code_da & "' as code_da, '" & code_dy & "' as code_dy, 28 as  code_goroh,  code_zirgoroh, -1*  ABS(mab) as mab,  code_m1,  code_m2,  code_m3 from sanad2markazhazine where  r=" & Val(Form_Kh_Mororetebarat.GridEX1.GetRow(i).Cells(2).Value.ToString) & " and   code_s=" & Val(Form_Kh_Mororetebarat.GridEX1.GetRow(i).Cells(0).Value.ToString) & " and salmali='" & id_salmali & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ", ClsFunction.DataType.DataTable)
                                End If
                                ' Numbering continues from where the previous group stopped.
                                r = r + 1
                            Next
                        End If
                        ' Mapping rows for form 2, taraf 1. They are processed like form 1, taraf
                        ' 1, but with the second fixed description.
                        dt_g = objDbfunctions.FunQry(" select *,'' as code_hv,'' as code_hv_m,'' as name_hv,'' as name_hv_m,(select code_h from code_hasab where a.code_dy=code_dy and a.salmali=salmali and a.g=code_g and a.k=code_k  and a.m=code_m  and a.t=code_t  and a.t2=code_t2  ) as  code_h,(select name_m from code_hasab where a.code_dy=code_dy and a.salmali=salmali and a.g=code_g and a.k=code_k  and a.m=code_m  and a.t=code_t  and a.t2=code_t2  ) as  name_h,(select code_h from code_hasab where a.code_dy=code_dy and a.salmali=salmali and a.g_m=code_g and a.k_m=code_k  and a.m_m=code_m  and a.t_m=code_t  and a.t2_m=code_t2  ) as  code_hv_ma,(select name_m from code_hasab where a.code_dy=code_dy and a.salmali=salmali and a.g_m=code_g and a.k_m=code_k  and a.m_m=code_m  and a.t_m=code_t  and a.t2_m=code_t2  ) as  name_hv_ma  from    Etebarat_hesab as a  where  g=" & Val(Form_Kh_Mororetebarat.GridEX1.GetRow(i).Cells(12).Value.ToString) & " and  k= " & Val(Form_Kh_Mororetebarat.GridEX1.GetRow(i).Cells(13).Value.ToString) & " and m= " & Val(Form_Kh_Mororetebarat.GridEX1.GetRow(i).Cells(14).Value.ToString) & " and t= " & Val(Form_Kh_Mororetebarat.GridEX1.GetRow(i).Cells(15).Value.ToString) & " and t2= " & Val(Form_Kh_Mororetebarat.GridEX1.GetRow(i).Cells(16).Value.ToString) & " and form = (2) and taraf =(1) and salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   ", ClsFunction.DataType.DataTable)
                        If dt_g.Rows.Count > 0 Then

                            For i1 = 0 To dt_g.Rows.Count - 1
                                Dim sql2 As New SqlCommand
                                sql2.Connection = ClsFunction.setcon()

                                sql2.CommandText = "insert into sanad2(salmali,code_s,r,code_h,code_g,code_k,code_m,code_t,code_mh,sharh_articl,mab_bad,mab_bas,code_h_m,sh_fish,code_a,code_sh,code_b,code_da,code_dy,code_t2,code_goroh,code_zirgoroh,sh_atf,noe_atf,CodeSEtebar,code_m1,code_m2,code_m3)values(@salmali,@code_s,@r,@code_h,@code_g,@code_k,@code_m,@code_t,@code_mh,@sharh_articl,@mab_bad,@mab_bas,@code_h_m,@sh_fish,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_t2,@code_goroh,@code_zirgoroh,@sh_atf,@noe_atf,@CodeSEtebar,@code_m1,@code_m2,@code_m3)"
                                sql2.Parameters.AddWithValue("@salmali", id_salmali)
                                sql2.Parameters.AddWithValue("@code_s", Ser)
                                sql2.Parameters.AddWithValue("@r", r)
                                sql2.Parameters.AddWithValue("@code_h", Trim(dt_g.Rows(i1).Item("code_hv_ma")))
                                sql2.Parameters.AddWithValue("@code_g", Val(dt_g.Rows(i1).Item("g_m")))
                                sql2.Parameters.AddWithValue("@code_k", Val(dt_g.Rows(i1).Item("k_m")))
                                sql2.Parameters.AddWithValue("@code_m", Val(dt_g.Rows(i1).Item("m_m")))
                                sql2.Parameters.AddWithValue("@code_t", Val(dt_g.Rows(i1).Item("t_m")))
                                If Val(Form_Kh_Mororetebarat.GridEX1.GetRow(i).Cells(13).Value.ToString) > 1 And Not (Val(dt_g.Rows(i1).Item("g_m")) = 6 And Val(dt_g.Rows(i1).Item("k_m")) = 7 And Val(dt_g.Rows(i1).Item("m_m")) = 1) And Not (Val(dt_g.Rows(i1).Item("g_m")) = 6 And Val(dt_g.Rows(i1).Item("k_m")) = 8 And Val(dt_g.Rows(i1).Item("m_m")) = 1) Then
                                    sql2.Parameters.AddWithValue("@code_mh", Val(Form_Kh_Mororetebarat.GridEX1.GetRow(i).Cells(5).Value.ToString))
                                Else
                                    sql2.Parameters.AddWithValue("@code_mh", 0)
                                End If
                                ' Form 2 and form 3 articles use this description instead of the
                                ' form 1 text.
                                sql2.Parameters.AddWithValue("@sharh_articl", "بابت پرداخت هزینه ها")
                                ' Taraf 1 keeps the grid order: cell 9 is the debit and cell 10
                                ' the credit.
                                sql2.Parameters.AddWithValue("@mab_bad", Trim(Form_Kh_Mororetebarat.GridEX1.GetRow(i).Cells(9).Value.ToString))
                                sql2.Parameters.AddWithValue("@mab_bas", Trim(Form_Kh_Mororetebarat.GridEX1.GetRow(i).Cells(10).Value.ToString))
                                sql2.Parameters.AddWithValue("@code_h_m", 0)
                                sql2.Parameters.AddWithValue("@sh_fish", 0)
                                sql2.Parameters.AddWithValue("@code_a", code_a)
                                sql2.Parameters.AddWithValue("@code_sh", code_sh)
                                sql2.Parameters.AddWithValue("@code_b", code_b)
                                sql2.Parameters.AddWithValue("@code_da", code_da)
                                sql2.Parameters.AddWithValue("@code_dy", code_dy)
                                sql2.Parameters.AddWithValue("@code_t2", Val(dt_g.Rows(i1).Item("t2_m")))
                                If Val(Form_Kh_Mororetebarat.GridEX1.GetRow(i).Cells(13).Value.ToString) > 1 And Not (Val(dt_g.Rows(i1).Item("g_m")) = 6 And Val(dt_g.Rows(i1).Item("k_m")) = 7 And Val(dt_g.Rows(i1).Item("m_m")) = 1) And Not (Val(dt_g.Rows(i1).Item("g_m")) = 6 And Val(dt_g.Rows(i1).Item("k_m")) = 8 And Val(dt_g.Rows(i1).Item("m_m")) = 1) Then
                                    sql2.Parameters.AddWithValue("@code_goroh", 28)
                                    sql2.Parameters.AddWithValue("@code_zirgoroh", Val(Form_Kh_Mororetebarat.GridEX1.GetRow(i).Cells(18).Value.ToString))
                                Else
                                    sql2.Parameters.AddWithValue("@code_goroh", 0)
                                    sql2.Parameters.AddWithValue("@code_zirgoroh", 0)
                                End If
                                sql2.Parameters.AddWithValue("@sh_atf", 0)
                                sql2.Parameters.AddWithValue("@noe_atf", "مروراعتبارات")
                                sql2.Parameters.AddWithValue("@CodeSEtebar", 0)
                                If Val(Form_Kh_Mororetebarat.GridEX1.GetRow(i).Cells(13).Value.ToString) > 1 And Not (Val(dt_g.Rows(i1).Item("g_m")) = 6 And Val(dt_g.Rows(i1).Item("k_m")) = 7 And Val(dt_g.Rows(i1).Item("m_m")) = 1) And Not (Val(dt_g.Rows(i1).Item("g_m")) = 6 And Val(dt_g.Rows(i1).Item("k_m")) = 8 And Val(dt_g.Rows(i1).Item("m_m")) = 1) Then
                                    sql2.Parameters.AddWithValue("@code_m1", Val(Form_Kh_Mororetebarat.GridEX1.GetRow(i).Cells(26).Value.ToString))
                                    sql2.Parameters.AddWithValue("@code_m2", Val(Form_Kh_Mororetebarat.GridEX1.GetRow(i).Cells(27).Value.ToString))
                                    sql2.Parameters.AddWithValue("@code_m3", Val(Form_Kh_Mororetebarat.GridEX1.GetRow(i).Cells(28).Value.ToString))

                                Else
                                    sql2.Parameters.AddWithValue("@code_m1", 0)
                                    sql2.Parameters.AddWithValue("@code_m2", 0)
                                    sql2.Parameters.AddWithValue("@code_m3", 0)
                                End If
                                sql2.ExecuteNonQuery()
                                If Val(Form_Kh_Mororetebarat.GridEX1.GetRow(i).Cells(13).Value.ToString) > 1 And Not (Val(dt_g.Rows(i1).Item("g_m")) = 6 And Val(dt_g.Rows(i1).Item("k_m")) = 7 And Val(dt_g.Rows(i1).Item("m_m")) = 1) And Not (Val(dt_g.Rows(i1).Item("g_m")) = 6 And Val(dt_g.Rows(i1).Item("k_m")) = 8 And Val(dt_g.Rows(i1).Item("m_m")) = 1) Then
                                    ' Positive ABS(mab) copy for the taraf 1 side of form 2.
                                    objDbfunctions.FunQry("insert into sanad2markazhazine select " & Trim(id_salmali) & " as  salmali,  " & Ser & " as  code_s, '" & Val(r) & "' as r, '" & code_a & "' as code_a,'" & code_sh & "' as  code_sh, '" & code_b & "' as  code_b, '" & code_da & "' as code_da, '" & code_dy & "' as code_dy, 28 as   code_goroh,  code_zirgoroh,   ABS(mab) as mab,  code_m1,  code_m2,  code_m3 from sanad2markazhazine where  r=" & Val(Form_Kh_Mororetebarat.GridEX1.GetRow(i).Cells(2).Value.ToString) & " and   code_s=" & Val(Form_Kh_Mororetebarat.GridEX1.GetRow(i).Cells(0).Value.ToString) & " and salmali='" & id_salmali & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ", ClsFunction.DataType.DataTable)
                                End If
                                ' r keeps rising across groups, so r values within the document
                                ' never repeat.
                                r = r + 1
                            Next
                        End If
                        ' Mapping rows for form 2, taraf 2: the debit and credit columns are
                        ' swapped, and the cost-center amounts are negated.
                        dt_g = objDbfunctions.FunQry(" select *,'' as code_hv,'' as code_hv_m,'' as name_hv,'' as name_hv_m,(select code_h from code_hasab where a.code_dy=code_dy and a.salmali=salmali and a.g=code_g and a.k=code_k  and a.m=code_m  and a.t=code_t  and a.t2=code_t2  ) as  code_h,(select name_m from code_hasab where a.code_dy=code_dy and a.salmali=salmali and a.g=code_g and a.k=code_k  and a.m=code_m  and a.t=code_t  and a.t2=code_t2  ) as  name_h,(select code_h from code_hasab where a.code_dy=code_dy and a.salmali=salmali and a.g_m=code_g and a.k_m=code_k  and a.m_m=code_m  and a.t_m=code_t  and a.t2_m=code_t2  ) as  code_hv_ma,(select name_m from code_hasab where a.code_dy=code_dy and a.salmali=salmali and a.g_m=code_g and a.k_m=code_k  and a.m_m=code_m  and a.t_m=code_t  and a.t2_m=code_t2  ) as  name_hv_ma  from    Etebarat_hesab as a  where  g=" & Val(Form_Kh_Mororetebarat.GridEX1.GetRow(i).Cells(12).Value.ToString) & " and  k= " & Val(Form_Kh_Mororetebarat.GridEX1.GetRow(i).Cells(13).Value.ToString) & " and m= " & Val(Form_Kh_Mororetebarat.GridEX1.GetRow(i).Cells(14).Value.ToString) & " and t= " & Val(Form_Kh_Mororetebarat.GridEX1.GetRow(i).Cells(15).Value.ToString) & " and t2= " & Val(Form_Kh_Mororetebarat.GridEX1.GetRow(i).Cells(16).Value.ToString) & " and form = (2) and taraf =(2) and salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   ", ClsFunction.DataType.DataTable)
                        If dt_g.Rows.Count > 0 Then

                            For i1 = 0 To dt_g.Rows.Count - 1
                                Dim sql2 As New SqlCommand
                                sql2.Connection = ClsFunction.setcon()

                                sql2.CommandText = "insert into sanad2(salmali,code_s,r,code_h,code_g,code_k,code_m,code_t,code_mh,sharh_articl,mab_bad,mab_bas,code_h_m,sh_fish,code_a,code_sh,code_b,code_da,code_dy,code_t2,code_goroh,code_zirgoroh,sh_atf,noe_atf,CodeSEtebar,code_m1,code_m2,code_m3)values(@salmali,@code_s,@r,@code_h,@code_g,@code_k,@code_m,@code_t,@code_mh,@sharh_articl,@mab_bad,@mab_bas,@code_h_m,@sh_fish,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_t2,@code_goroh,@code_zirgoroh,@sh_atf,@noe_atf,@CodeSEtebar,@code_m1,@code_m2,@code_m3)"
                                sql2.Parameters.AddWithValue("@salmali", id_salmali)
                                sql2.Parameters.AddWithValue("@code_s", Ser)
                                sql2.Parameters.AddWithValue("@r", r)
                                sql2.Parameters.AddWithValue("@code_h", Trim(dt_g.Rows(i1).Item("code_hv_ma")))
                                sql2.Parameters.AddWithValue("@code_g", Val(dt_g.Rows(i1).Item("g_m")))
                                sql2.Parameters.AddWithValue("@code_k", Val(dt_g.Rows(i1).Item("k_m")))
                                sql2.Parameters.AddWithValue("@code_m", Val(dt_g.Rows(i1).Item("m_m")))
                                sql2.Parameters.AddWithValue("@code_t", Val(dt_g.Rows(i1).Item("t_m")))
                                If Val(Form_Kh_Mororetebarat.GridEX1.GetRow(i).Cells(13).Value.ToString) > 1 And Not (Val(dt_g.Rows(i1).Item("g_m")) = 6 And Val(dt_g.Rows(i1).Item("k_m")) = 7 And Val(dt_g.Rows(i1).Item("m_m")) = 1) And Not (Val(dt_g.Rows(i1).Item("g_m")) = 6 And Val(dt_g.Rows(i1).Item("k_m")) = 8 And Val(dt_g.Rows(i1).Item("m_m")) = 1) Then
                                    sql2.Parameters.AddWithValue("@code_mh", Val(Form_Kh_Mororetebarat.GridEX1.GetRow(i).Cells(5).Value.ToString))
                                Else
                                    sql2.Parameters.AddWithValue("@code_mh", 0)
                                End If
                                sql2.Parameters.AddWithValue("@sharh_articl", "بابت پرداخت هزینه ها")
                                ' Swapped as in every taraf 2 group: cell 9 becomes the credit and
                                ' cell 10 the debit.
                                sql2.Parameters.AddWithValue("@mab_bas", Trim(Form_Kh_Mororetebarat.GridEX1.GetRow(i).Cells(9).Value.ToString))
                                sql2.Parameters.AddWithValue("@mab_bad", Trim(Form_Kh_Mororetebarat.GridEX1.GetRow(i).Cells(10).Value.ToString))
                                sql2.Parameters.AddWithValue("@code_h_m", 0)
                                sql2.Parameters.AddWithValue("@sh_fish", 0)
                                sql2.Parameters.AddWithValue("@code_a", code_a)
                                sql2.Parameters.AddWithValue("@code_sh", code_sh)
                                sql2.Parameters.AddWithValue("@code_b", code_b)
                                sql2.Parameters.AddWithValue("@code_da", code_da)
                                sql2.Parameters.AddWithValue("@code_dy", code_dy)
                                sql2.Parameters.AddWithValue("@code_t2", Val(dt_g.Rows(i1).Item("t2_m")))
                                If Val(Form_Kh_Mororetebarat.GridEX1.GetRow(i).Cells(13).Value.ToString) > 1 And Not (Val(dt_g.Rows(i1).Item("g_m")) = 6 And Val(dt_g.Rows(i1).Item("k_m")) = 7 And Val(dt_g.Rows(i1).Item("m_m")) = 1) And Not (Val(dt_g.Rows(i1).Item("g_m")) = 6 And Val(dt_g.Rows(i1).Item("k_m")) = 8 And Val(dt_g.Rows(i1).Item("m_m")) = 1) Then
                                    sql2.Parameters.AddWithValue("@code_goroh", 28)
                                    sql2.Parameters.AddWithValue("@code_zirgoroh", Val(Form_Kh_Mororetebarat.GridEX1.GetRow(i).Cells(18).Value.ToString))
                                Else
                                    sql2.Parameters.AddWithValue("@code_goroh", 0)
                                    sql2.Parameters.AddWithValue("@code_zirgoroh", 0)
                                End If
                                sql2.Parameters.AddWithValue("@sh_atf", 0)
                                sql2.Parameters.AddWithValue("@noe_atf", "مروراعتبارات")
                                sql2.Parameters.AddWithValue("@CodeSEtebar", 0)
                                If Val(Form_Kh_Mororetebarat.GridEX1.GetRow(i).Cells(13).Value.ToString) > 1 And Not (Val(dt_g.Rows(i1).Item("g_m")) = 6 And Val(dt_g.Rows(i1).Item("k_m")) = 7 And Val(dt_g.Rows(i1).Item("m_m")) = 1) And Not (Val(dt_g.Rows(i1).Item("g_m")) = 6 And Val(dt_g.Rows(i1).Item("k_m")) = 8 And Val(dt_g.Rows(i1).Item("m_m")) = 1) Then
                                    sql2.Parameters.AddWithValue("@code_m1", Val(Form_Kh_Mororetebarat.GridEX1.GetRow(i).Cells(26).Value.ToString))
                                    sql2.Parameters.AddWithValue("@code_m2", Val(Form_Kh_Mororetebarat.GridEX1.GetRow(i).Cells(27).Value.ToString))
                                    sql2.Parameters.AddWithValue("@code_m3", Val(Form_Kh_Mororetebarat.GridEX1.GetRow(i).Cells(28).Value.ToString))

                                Else
                                    sql2.Parameters.AddWithValue("@code_m1", 0)
                                    sql2.Parameters.AddWithValue("@code_m2", 0)
                                    sql2.Parameters.AddWithValue("@code_m3", 0)
                                End If
                                sql2.ExecuteNonQuery()
                                If Val(Form_Kh_Mororetebarat.GridEX1.GetRow(i).Cells(13).Value.ToString) > 1 And Not (Val(dt_g.Rows(i1).Item("g_m")) = 6 And Val(dt_g.Rows(i1).Item("k_m")) = 7 And Val(dt_g.Rows(i1).Item("m_m")) = 1) And Not (Val(dt_g.Rows(i1).Item("g_m")) = 6 And Val(dt_g.Rows(i1).Item("k_m")) = 8 And Val(dt_g.Rows(i1).Item("m_m")) = 1) Then
                                    ' Negative copy for the taraf 2 side of form 2, matching the
                                    ' swapped article above.
                                    objDbfunctions.FunQry("insert into sanad2markazhazine select " & Trim(id_salmali) & " as  salmali,  " & Ser & " as  code_s, '" & Val(r) & "' as r, '" & code_a & "' as code_a,'" & code_sh & "' as  code_sh, '" & code_b & "' as  code_b, '" & code_da & "' as code_da, '" & code_dy & "' as code_dy, 28 as  code_goroh,  code_zirgoroh, -1*  ABS(mab) as mab,  code_m1,  code_m2,  code_m3 from sanad2markazhazine where  r=" & Val(Form_Kh_Mororetebarat.GridEX1.GetRow(i).Cells(2).Value.ToString) & " and   code_s=" & Val(Form_Kh_Mororetebarat.GridEX1.GetRow(i).Cells(0).Value.ToString) & " and salmali='" & id_salmali & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ", ClsFunction.DataType.DataTable)
                                End If
                                r = r + 1
                            Next
                        End If
                        ' Mapping rows for form 3, taraf 1, handled exactly like form 2, taraf 1.
                        dt_g = objDbfunctions.FunQry(" select *,'' as code_hv,'' as code_hv_m,'' as name_hv,'' as name_hv_m,(select code_h from code_hasab where a.code_dy=code_dy and a.salmali=salmali and a.g=code_g and a.k=code_k  and a.m=code_m  and a.t=code_t  and a.t2=code_t2  ) as  code_h,(select name_m from code_hasab where a.code_dy=code_dy and a.salmali=salmali and a.g=code_g and a.k=code_k  and a.m=code_m  and a.t=code_t  and a.t2=code_t2  ) as  name_h,(select code_h from code_hasab where a.code_dy=code_dy and a.salmali=salmali and a.g_m=code_g and a.k_m=code_k  and a.m_m=code_m  and a.t_m=code_t  and a.t2_m=code_t2  ) as  code_hv_ma,(select name_m from code_hasab where a.code_dy=code_dy and a.salmali=salmali and a.g_m=code_g and a.k_m=code_k  and a.m_m=code_m  and a.t_m=code_t  and a.t2_m=code_t2  ) as  name_hv_ma  from    Etebarat_hesab as a  where  g=" & Val(Form_Kh_Mororetebarat.GridEX1.GetRow(i).Cells(12).Value.ToString) & " and  k= " & Val(Form_Kh_Mororetebarat.GridEX1.GetRow(i).Cells(13).Value.ToString) & " and m= " & Val(Form_Kh_Mororetebarat.GridEX1.GetRow(i).Cells(14).Value.ToString) & " and t= " & Val(Form_Kh_Mororetebarat.GridEX1.GetRow(i).Cells(15).Value.ToString) & " and t2= " & Val(Form_Kh_Mororetebarat.GridEX1.GetRow(i).Cells(16).Value.ToString) & " and form = (3) and taraf =(1) and salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   ", ClsFunction.DataType.DataTable)
                        If dt_g.Rows.Count > 0 Then

                            For i1 = 0 To dt_g.Rows.Count - 1
                                Dim sql2 As New SqlCommand
                                sql2.Connection = ClsFunction.setcon()

                                sql2.CommandText = "insert into sanad2(salmali,code_s,r,code_h,code_g,code_k,code_m,code_t,code_mh,sharh_articl,mab_bad,mab_bas,code_h_m,sh_fish,code_a,code_sh,code_b,code_da,code_dy,code_t2,code_goroh,code_zirgoroh,sh_atf,noe_atf,CodeSEtebar,code_m1,code_m2,code_m3)values(@salmali,@code_s,@r,@code_h,@code_g,@code_k,@code_m,@code_t,@code_mh,@sharh_articl,@mab_bad,@mab_bas,@code_h_m,@sh_fish,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_t2,@code_goroh,@code_zirgoroh,@sh_atf,@noe_atf,@CodeSEtebar,@code_m1,@code_m2,@code_m3)"
                                sql2.Parameters.AddWithValue("@salmali", id_salmali)
                                sql2.Parameters.AddWithValue("@code_s", Ser)
                                sql2.Parameters.AddWithValue("@r", r)
                                sql2.Parameters.AddWithValue("@code_h", Trim(dt_g.Rows(i1).Item("code_hv_ma")))
                                sql2.Parameters.AddWithValue("@code_g", Val(dt_g.Rows(i1).Item("g_m")))
                                sql2.Parameters.AddWithValue("@code_k", Val(dt_g.Rows(i1).Item("k_m")))
                                sql2.Parameters.AddWithValue("@code_m", Val(dt_g.Rows(i1).Item("m_m")))
                                sql2.Parameters.AddWithValue("@code_t", Val(dt_g.Rows(i1).Item("t_m")))
                                If Val(Form_Kh_Mororetebarat.GridEX1.GetRow(i).Cells(13).Value.ToString) > 1 And Not (Val(dt_g.Rows(i1).Item("g_m")) = 6 And Val(dt_g.Rows(i1).Item("k_m")) = 7 And Val(dt_g.Rows(i1).Item("m_m")) = 1) And Not (Val(dt_g.Rows(i1).Item("g_m")) = 6 And Val(dt_g.Rows(i1).Item("k_m")) = 8 And Val(dt_g.Rows(i1).Item("m_m")) = 1) Then
                                    sql2.Parameters.AddWithValue("@code_mh", Val(Form_Kh_Mororetebarat.GridEX1.GetRow(i).Cells(5).Value.ToString))
                                Else
                                    sql2.Parameters.AddWithValue("@code_mh", 0)
                                End If
                                sql2.Parameters.AddWithValue("@sharh_articl", "بابت پرداخت هزینه ها")
                                ' Unswapped amounts for taraf 1: cell 9 to mab_bad, cell 10 to
                                ' mab_bas.
                                sql2.Parameters.AddWithValue("@mab_bad", Trim(Form_Kh_Mororetebarat.GridEX1.GetRow(i).Cells(9).Value.ToString))
                                sql2.Parameters.AddWithValue("@mab_bas", Trim(Form_Kh_Mororetebarat.GridEX1.GetRow(i).Cells(10).Value.ToString))
                                sql2.Parameters.AddWithValue("@code_h_m", 0)
                                sql2.Parameters.AddWithValue("@sh_fish", 0)
                                sql2.Parameters.AddWithValue("@code_a", code_a)
                                sql2.Parameters.AddWithValue("@code_sh", code_sh)
                                sql2.Parameters.AddWithValue("@code_b", code_b)
                                sql2.Parameters.AddWithValue("@code_da", code_da)
                                sql2.Parameters.AddWithValue("@code_dy", code_dy)
                                sql2.Parameters.AddWithValue("@code_t2", Val(dt_g.Rows(i1).Item("t2_m")))
                                If Val(Form_Kh_Mororetebarat.GridEX1.GetRow(i).Cells(13).Value.ToString) > 1 And Not (Val(dt_g.Rows(i1).Item("g_m")) = 6 And Val(dt_g.Rows(i1).Item("k_m")) = 7 And Val(dt_g.Rows(i1).Item("m_m")) = 1) And Not (Val(dt_g.Rows(i1).Item("g_m")) = 6 And Val(dt_g.Rows(i1).Item("k_m")) = 8 And Val(dt_g.Rows(i1).Item("m_m")) = 1) Then
                                    sql2.Parameters.AddWithValue("@code_goroh", 28)
                                    sql2.Parameters.AddWithValue("@code_zirgoroh", Val(Form_Kh_Mororetebarat.GridEX1.GetRow(i).Cells(18).Value.ToString))
                                Else
                                    sql2.Parameters.AddWithValue("@code_goroh", 0)
                                    sql2.Parameters.AddWithValue("@code_zirgoroh", 0)
                                End If
                                sql2.Parameters.AddWithValue("@sh_atf", 0)
                                sql2.Parameters.AddWithValue("@noe_atf", "مروراعتبارات")
                                sql2.Parameters.AddWithValue("@CodeSEtebar", 0)
                                If Val(Form_Kh_Mororetebarat.GridEX1.GetRow(i).Cells(13).Value.ToString) > 1 And Not (Val(dt_g.Rows(i1).Item("g_m")) = 6 And Val(dt_g.Rows(i1).Item("k_m")) = 7 And Val(dt_g.Rows(i1).Item("m_m")) = 1) And Not (Val(dt_g.Rows(i1).Item("g_m")) = 6 And Val(dt_g.Rows(i1).Item("k_m")) = 8 And Val(dt_g.Rows(i1).Item("m_m")) = 1) Then
                                    sql2.Parameters.AddWithValue("@code_m1", Val(Form_Kh_Mororetebarat.GridEX1.GetRow(i).Cells(26).Value.ToString))
                                    sql2.Parameters.AddWithValue("@code_m2", Val(Form_Kh_Mororetebarat.GridEX1.GetRow(i).Cells(27).Value.ToString))
                                    sql2.Parameters.AddWithValue("@code_m3", Val(Form_Kh_Mororetebarat.GridEX1.GetRow(i).Cells(28).Value.ToString))
                                Else
                                    sql2.Parameters.AddWithValue("@code_m1", 0)
                                    sql2.Parameters.AddWithValue("@code_m2", 0)
                                    sql2.Parameters.AddWithValue("@code_m3", 0)
                                End If
                                sql2.ExecuteNonQuery()
                                If Val(Form_Kh_Mororetebarat.GridEX1.GetRow(i).Cells(13).Value.ToString) > 1 And Not (Val(dt_g.Rows(i1).Item("g_m")) = 6 And Val(dt_g.Rows(i1).Item("k_m")) = 7 And Val(dt_g.Rows(i1).Item("m_m")) = 1) And Not (Val(dt_g.Rows(i1).Item("g_m")) = 6 And Val(dt_g.Rows(i1).Item("k_m")) = 8 And Val(dt_g.Rows(i1).Item("m_m")) = 1) Then
                                    ' Positive ABS(mab) copy for form 3, taraf 1.
                                    objDbfunctions.FunQry("insert into sanad2markazhazine select " & Trim(id_salmali) & " as  salmali,  " & Ser & " as  code_s, '" & Val(r) & "' as r, '" & code_a & "' as code_a,'" & code_sh & "' as  code_sh, '" & code_b & "' as  code_b, '" & code_da & "' as code_da, '" & code_dy & "' as code_dy, 28 as  code_goroh,  code_zirgoroh,   ABS(mab) as mab,  code_m1,  code_m2,  code_m3 from sanad2markazhazine where  r=" & Val(Form_Kh_Mororetebarat.GridEX1.GetRow(i).Cells(2).Value.ToString) & " and   code_s=" & Val(Form_Kh_Mororetebarat.GridEX1.GetRow(i).Cells(0).Value.ToString) & " and salmali='" & id_salmali & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ", ClsFunction.DataType.DataTable)
                                End If
                                r = r + 1
                            Next
                        End If
                        ' The last group, form 3 and taraf 2, with swapped columns and negative
                        ' cost-center amounts.
                        dt_g = objDbfunctions.FunQry(" select *,'' as code_hv,'' as code_hv_m,'' as name_hv,'' as name_hv_m,(select code_h from code_hasab where a.code_dy=code_dy and a.salmali=salmali and a.g=code_g and a.k=code_k  and a.m=code_m  and a.t=code_t  and a.t2=code_t2  ) as  code_h,(select name_m from code_hasab where a.code_dy=code_dy and a.salmali=salmali and a.g=code_g and a.k=code_k  and a.m=code_m  and a.t=code_t  and a.t2=code_t2  ) as  name_h,(select code_h from code_hasab where a.code_dy=code_dy and a.salmali=salmali and a.g_m=code_g and a.k_m=code_k  and a.m_m=code_m  and a.t_m=code_t  and a.t2_m=code_t2  ) as  code_hv_ma,(select name_m from code_hasab where a.code_dy=code_dy and a.salmali=salmali and a.g_m=code_g and a.k_m=code_k  and a.m_m=code_m  and a.t_m=code_t  and a.t2_m=code_t2  ) as  name_hv_ma  from    Etebarat_hesab as a  where  g=" & Val(Form_Kh_Mororetebarat.GridEX1.GetRow(i).Cells(12).Value.ToString) & " and  k= " & Val(Form_Kh_Mororetebarat.GridEX1.GetRow(i).Cells(13).Value.ToString) & " and m= " & Val(Form_Kh_Mororetebarat.GridEX1.GetRow(i).Cells(14).Value.ToString) & " and t= " & Val(Form_Kh_Mororetebarat.GridEX1.GetRow(i).Cells(15).Value.ToString) & " and t2= " & Val(Form_Kh_Mororetebarat.GridEX1.GetRow(i).Cells(16).Value.ToString) & " and form = (3) and taraf =(2) and salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   ", ClsFunction.DataType.DataTable)
                        If dt_g.Rows.Count > 0 Then

                            For i1 = 0 To dt_g.Rows.Count - 1
                                Dim sql2 As New SqlCommand
                                sql2.Connection = ClsFunction.setcon()

                                sql2.CommandText = "insert into sanad2(salmali,code_s,r,code_h,code_g,code_k,code_m,code_t,code_mh,sharh_articl,mab_bad,mab_bas,code_h_m,sh_fish,code_a,code_sh,code_b,code_da,code_dy,code_t2,code_goroh,code_zirgoroh,sh_atf,noe_atf,CodeSEtebar,code_m1,code_m2,code_m3)values(@salmali,@code_s,@r,@code_h,@code_g,@code_k,@code_m,@code_t,@code_mh,@sharh_articl,@mab_bad,@mab_bas,@code_h_m,@sh_fish,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_t2,@code_goroh,@code_zirgoroh,@sh_atf,@noe_atf,@CodeSEtebar,@code_m1,@code_m2,@code_m3)"
                                sql2.Parameters.AddWithValue("@salmali", id_salmali)
                                sql2.Parameters.AddWithValue("@code_s", Ser)
                                sql2.Parameters.AddWithValue("@r", r)
                                sql2.Parameters.AddWithValue("@code_h", Trim(dt_g.Rows(i1).Item("code_hv_ma")))
                                sql2.Parameters.AddWithValue("@code_g", Val(dt_g.Rows(i1).Item("g_m")))
                                sql2.Parameters.AddWithValue("@code_k", Val(dt_g.Rows(i1).Item("k_m")))
                                sql2.Parameters.AddWithValue("@code_m", Val(dt_g.Rows(i1).Item("m_m")))
                                sql2.Parameters.AddWithValue("@code_t", Val(dt_g.Rows(i1).Item("t_m")))
                                If Val(Form_Kh_Mororetebarat.GridEX1.GetRow(i).Cells(13).Value.ToString) > 1 And Not (Val(dt_g.Rows(i1).Item("g_m")) = 6 And Val(dt_g.Rows(i1).Item("k_m")) = 7 And Val(dt_g.Rows(i1).Item("m_m")) = 1) And Not (Val(dt_g.Rows(i1).Item("g_m")) = 6 And Val(dt_g.Rows(i1).Item("k_m")) = 8 And Val(dt_g.Rows(i1).Item("m_m")) = 1) Then
                                    sql2.Parameters.AddWithValue("@code_mh", Val(Form_Kh_Mororetebarat.GridEX1.GetRow(i).Cells(5).Value.ToString))
                                Else
                                    sql2.Parameters.AddWithValue("@code_mh", 0)
                                End If
                                sql2.Parameters.AddWithValue("@sharh_articl", "بابت پرداخت هزینه ها")
                                ' Cell 9 goes to mab_bas and cell 10 to mab_bad, as in the other
                                ' taraf 2 groups.
                                sql2.Parameters.AddWithValue("@mab_bas", Trim(Form_Kh_Mororetebarat.GridEX1.GetRow(i).Cells(9).Value.ToString))
                                sql2.Parameters.AddWithValue("@mab_bad", Trim(Form_Kh_Mororetebarat.GridEX1.GetRow(i).Cells(10).Value.ToString))
                                sql2.Parameters.AddWithValue("@code_h_m", 0)
                                sql2.Parameters.AddWithValue("@sh_fish", 0)
                                sql2.Parameters.AddWithValue("@code_a", code_a)
                                sql2.Parameters.AddWithValue("@code_sh", code_sh)
                                sql2.Parameters.AddWithValue("@code_b", code_b)
                                sql2.Parameters.AddWithValue("@code_da", code_da)
                                sql2.Parameters.AddWithValue("@code_dy", code_dy)
                                sql2.Parameters.AddWithValue("@code_t2", Val(dt_g.Rows(i1).Item("t2_m")))
                                If Val(Form_Kh_Mororetebarat.GridEX1.GetRow(i).Cells(13).Value.ToString) > 1 And Not (Val(dt_g.Rows(i1).Item("g_m")) = 6 And Val(dt_g.Rows(i1).Item("k_m")) = 7 And Val(dt_g.Rows(i1).Item("m_m")) = 1) And Not (Val(dt_g.Rows(i1).Item("g_m")) = 6 And Val(dt_g.Rows(i1).Item("k_m")) = 8 And Val(dt_g.Rows(i1).Item("m_m")) = 1) Then
                                    sql2.Parameters.AddWithValue("@code_goroh", 28)
                                    sql2.Parameters.AddWithValue("@code_zirgoroh", Val(Form_Kh_Mororetebarat.GridEX1.GetRow(i).Cells(18).Value.ToString))
                                Else
                                    sql2.Parameters.AddWithValue("@code_goroh", 0)
                                    sql2.Parameters.AddWithValue("@code_zirgoroh", 0)
                                End If
                                sql2.Parameters.AddWithValue("@sh_atf", 0)
                                sql2.Parameters.AddWithValue("@noe_atf", "مروراعتبارات")
                                sql2.Parameters.AddWithValue("@CodeSEtebar", 0)
                                If Val(Form_Kh_Mororetebarat.GridEX1.GetRow(i).Cells(13).Value.ToString) > 1 And Not (Val(dt_g.Rows(i1).Item("g_m")) = 6 And Val(dt_g.Rows(i1).Item("k_m")) = 7 And Val(dt_g.Rows(i1).Item("m_m")) = 1) And Not (Val(dt_g.Rows(i1).Item("g_m")) = 6 And Val(dt_g.Rows(i1).Item("k_m")) = 8 And Val(dt_g.Rows(i1).Item("m_m")) = 1) Then
                                    sql2.Parameters.AddWithValue("@code_m1", Val(Form_Kh_Mororetebarat.GridEX1.GetRow(i).Cells(26).Value.ToString))
                                    sql2.Parameters.AddWithValue("@code_m2", Val(Form_Kh_Mororetebarat.GridEX1.GetRow(i).Cells(27).Value.ToString))
                                    sql2.Parameters.AddWithValue("@code_m3", Val(Form_Kh_Mororetebarat.GridEX1.GetRow(i).Cells(28).Value.ToString))

                                Else
                                    sql2.Parameters.AddWithValue("@code_m1", 0)
                                    sql2.Parameters.AddWithValue("@code_m2", 0)
                                    sql2.Parameters.AddWithValue("@code_m3", 0)
                                End If
                                sql2.ExecuteNonQuery()
                                If Val(Form_Kh_Mororetebarat.GridEX1.GetRow(i).Cells(13).Value.ToString) > 1 And Not (Val(dt_g.Rows(i1).Item("g_m")) = 6 And Val(dt_g.Rows(i1).Item("k_m")) = 7 And Val(dt_g.Rows(i1).Item("m_m")) = 1) And Not (Val(dt_g.Rows(i1).Item("g_m")) = 6 And Val(dt_g.Rows(i1).Item("k_m")) = 8 And Val(dt_g.Rows(i1).Item("m_m")) = 1) Then
                                    ' Negative copy for form 3, taraf 2.
                                    objDbfunctions.FunQry("insert into sanad2markazhazine select " & Trim(id_salmali) & " as  salmali,  " & Ser & " as  code_s, '" & Val(r) & "' as r, '" & code_a & "' as code_a,'" & code_sh & "' as  code_sh, '" & code_b & "' as  code_b, '" & code_da & "' as code_da, '" & code_dy & "' as code_dy, 28 as  code_goroh,  code_zirgoroh, -1*  ABS(mab) as mab,  code_m1,  code_m2,  code_m3 from sanad2markazhazine where  r=" & Val(Form_Kh_Mororetebarat.GridEX1.GetRow(i).Cells(2).Value.ToString) & " and   code_s=" & Val(Form_Kh_Mororetebarat.GridEX1.GetRow(i).Cells(0).Value.ToString) & " and salmali='" & id_salmali & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ", ClsFunction.DataType.DataTable)
                                End If
                                r = r + 1
                            Next
                        End If
                        ' After all six groups, the source article named by cells 0 and 2 has
                        ' CodeSEtebar set to Ser, linking it to the document just written. This
                        ' happens even when no mapping matched and no article was added for the
                        ' row.
                        objDbfunctions.FunQry("update sanad2 set CodeSEtebar=" & Ser & "  where  code_s=" & Val(Form_Kh_Mororetebarat.GridEX1.GetRow(i).Cells(0).Value.ToString) & "  and   r=" & Val(Form_Kh_Mororetebarat.GridEX1.GetRow(i).Cells(2).Value.ToString) & " and salmali='" & id_salmali & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ", ClsFunction.DataType.DataTable)

                    End If
                Catch ex As Exception
                    ' A failure on a ticked row ends the function with False, keeping whatever was
                    ' inserted so far. A failure while reading the tick itself leaves tf False and
                    ' the loop continues.
                    If tf = True Then Exit Function
                End Try
            Next
        Else


            ' Summary mode: the ticked rows are first collected into one filter. Their Etebar_sabt
            ' amounts are then summed per target account, and one article is written per group.
            Dim i As Integer
            Dim tf As Boolean
            Dim str1 As String
            i = 0
            str1 = ""
            For i = 0 To Form_Kh_Mororetebarat.GridEX1.RowCount - 1
                Try
                    ' Here tf is not cleared first, but a failing conversion jumps straight to the
                    ' empty Catch. The row is skipped either way.
                    tf = CBool(Form_Kh_Mororetebarat.GridEX1.GetRow(i).Cells(11).Value)
                    If tf = True Then


                        ' Each ticked row adds a (code_s, r) pair from cells 0 and 2. Example:
                        ' ticked rows (5, 2) and (7, 1) give " (code_s=5 and  r= 2)  or( code_s=7
                        ' and  r= 1 ) ".
                        If str1 = "" Then
                            str1 = " (code_s=" & Val(Form_Kh_Mororetebarat.GridEX1.GetRow(i).Cells(0).Value.ToString) & " and  r= " & Val(Form_Kh_Mororetebarat.GridEX1.GetRow(i).Cells(2).Value.ToString) & ") "
                        Else
                            str1 = str1 + " or( code_s=" & Val(Form_Kh_Mororetebarat.GridEX1.GetRow(i).Cells(0).Value.ToString) & " and  r= " & Val(Form_Kh_Mororetebarat.GridEX1.GetRow(i).Cells(2).Value.ToString) & " ) "
                        End If

                    End If
                Catch ex As Exception
                End Try
            Next

            ' The OR list is wrapped as " and ( ... ) " so it can be appended straight after the
            ' salmali condition in each query below.
            If str1 <> "" Then
                str1 = " and (" & str1 & ") "
            Else
                ' With nothing ticked the function returns False here. In new-document mode the
                ' header inserted above is already written.
                Exit Function
            End If

            dt = New DataTable
            ' One row per distinct combination of form, taraf, target codes g_m to t2_m and Noe,
            ' taken over every selected source. mab_bad and mab_bas are summed, and code_h is
            ' looked up in code_hasab from the target codes. Example: two sources posting 300 and
            ' 200 to the same target with the same form, taraf and Noe yield a single row of 500.
            dt = objDbfunctions.FunQry(" SELECT form,taraf,sum(mab_bad)as mab_bad,sum(mab_bas)as mab_bas, '' as code_h_m,g_m,k_m,m_m,t_m,t2_m,Noe,(select code_h from code_hasab where a.code_dy=code_dy and a.salmali=salmali and a.g_m=code_g and a.k_m=code_k  and a.m_m=code_m  and a.t_m=code_t  and a.t2_m=code_t2  ) as  code_h from Etebar_sabt as a   where   salmali='" & id_salmali & "'  " & str1 & " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' group by  salmali,code_dy,form,taraf,g_m,k_m,m_m,t_m,t2_m,Noe  ", ClsFunction.DataType.DataTable)
            ' Each grouped row becomes one article. A failure in any of them returns False.
            For i1 = 0 To dt.Rows.Count - 1
                Try
                    Dim dt_mh As New DataTable
                    ' Reads cost-center details from sanad2show for any selected source with
                    ' code_k above 1. The query does not depend on i1, so every article in this
                    ' loop gets the same values. With no ORDER BY, the server decides which
                    ' matching row TOP(1) returns.
                    dt_mh = objDbfunctions.FunQry("select top(1) code_mh, code_goroh, code_zirgoroh, code_m1, code_m2, code_m3   from sanad2show   where code_k>1 and    salmali='" & id_salmali & "'  " & str1 & " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   ", ClsFunction.DataType.DataTable)
                    Dim sql2 As New SqlCommand
                    sql2.Connection = ClsFunction.setcon()

                    sql2.CommandText = "insert into sanad2(salmali,code_s,r,code_h,code_g,code_k,code_m,code_t,code_mh,sharh_articl,mab_bad,mab_bas,code_h_m,sh_fish,code_a,code_sh,code_b,code_da,code_dy,code_t2,code_goroh,code_zirgoroh,sh_atf,noe_atf,CodeSEtebar,code_m1,code_m2,code_m3)values(@salmali,@code_s,@r,@code_h,@code_g,@code_k,@code_m,@code_t,@code_mh,@sharh_articl,@mab_bad,@mab_bas,@code_h_m,@sh_fish,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_t2,@code_goroh,@code_zirgoroh,@sh_atf,@noe_atf,@CodeSEtebar,@code_m1,@code_m2,@code_m3)"
                    sql2.Parameters.AddWithValue("@salmali", id_salmali)
                    sql2.Parameters.AddWithValue("@code_s", Ser)
                    sql2.Parameters.AddWithValue("@r", r)
                    ' As in per-row mode, a target with no code_hasab match leaves code_h NULL,
                    ' and the String conversion throws into the Catch.
                    sql2.Parameters.AddWithValue("@code_h", Trim(dt.Rows(i1).Item("code_h")))
                    sql2.Parameters.AddWithValue("@code_g", Val(dt.Rows(i1).Item("g_m")))
                    sql2.Parameters.AddWithValue("@code_k", Val(dt.Rows(i1).Item("k_m")))
                    sql2.Parameters.AddWithValue("@code_m", Val(dt.Rows(i1).Item("m_m")))
                    sql2.Parameters.AddWithValue("@code_t", Val(dt.Rows(i1).Item("t_m")))
                    ' The code_mh from sanad2show is used when a row was found; otherwise it is 0.
                    If dt_mh.Rows.Count > 0 Then
                        sql2.Parameters.AddWithValue("@code_mh", Val(dt_mh.Rows(0).Item("code_mh").ToString))
                    Else
                        sql2.Parameters.AddWithValue("@code_mh", 0)
                    End If
                    ' Summary articles carry an empty description.
                    sql2.Parameters.AddWithValue("@sharh_articl", "")
                    ' Taraf 1 keeps the summed columns in place; any other taraf swaps them.
                    ' Example: sums of 500 debit and 0 credit stay that way for taraf 1 and become
                    ' a 500 credit for taraf 2.
                    If Val(dt.Rows(i1).Item("taraf")) = 1 Then
                        sql2.Parameters.AddWithValue("@mab_bas", Trim(dt.Rows(i1).Item("mab_bas")))
                        sql2.Parameters.AddWithValue("@mab_bad", Trim(dt.Rows(i1).Item("mab_bad")))
                    Else
                        sql2.Parameters.AddWithValue("@mab_bas", Trim(dt.Rows(i1).Item("mab_bad")))
                        sql2.Parameters.AddWithValue("@mab_bad", Trim(dt.Rows(i1).Item("mab_bas")))
                    End If

                    sql2.Parameters.AddWithValue("@code_h_m", 0)
                    sql2.Parameters.AddWithValue("@sh_fish", 0)
                    sql2.Parameters.AddWithValue("@code_a", code_a)
                    sql2.Parameters.AddWithValue("@code_sh", code_sh)
                    sql2.Parameters.AddWithValue("@code_b", code_b)
                    sql2.Parameters.AddWithValue("@code_da", code_da)
                    sql2.Parameters.AddWithValue("@code_dy", code_dy)
                    sql2.Parameters.AddWithValue("@code_t2", Val(dt.Rows(i1).Item("t2_m")))
                    ' The group code 28 and the stored subgroup are used only when sanad2show
                    ' supplied a row.
                    If dt_mh.Rows.Count > 0 Then
                        sql2.Parameters.AddWithValue("@code_goroh", 28)
                        sql2.Parameters.AddWithValue("@code_zirgoroh", Val(dt_mh.Rows(0).Item("code_zirgoroh").ToString))
                    Else
                        sql2.Parameters.AddWithValue("@code_goroh", 0)
                        sql2.Parameters.AddWithValue("@code_zirgoroh", 0)
                    End If
                    sql2.Parameters.AddWithValue("@sh_atf", 0)
                    sql2.Parameters.AddWithValue("@noe_atf", "مروراعتبارات")
                    ' Unlike per-row mode, each summary article stores Ser in CodeSEtebar.
                    sql2.Parameters.AddWithValue("@CodeSEtebar", Ser)
                    If dt_mh.Rows.Count > 0 Then
                        sql2.Parameters.AddWithValue("@code_m1", Val(dt_mh.Rows(0).Item("code_m1").ToString))
                        sql2.Parameters.AddWithValue("@code_m2", Val(dt_mh.Rows(0).Item("code_m2").ToString))
                        sql2.Parameters.AddWithValue("@code_m3", Val(dt_mh.Rows(0).Item("code_m3").ToString))
                    Else
                        sql2.Parameters.AddWithValue("@code_m1", 0)
                        sql2.Parameters.AddWithValue("@code_m2", 0)
                        sql2.Parameters.AddWithValue("@code_m3", 0)
                    End If
                    sql2.ExecuteNonQuery()
                    ' When sanad2show supplied a row, cost-center amounts from every selected
                    ' source are summed per code_goroh, code_zirgoroh and code_m1 to code_m3 and
                    ' attached to this article. Example: 100 and -40 in one group give 140 for
                    ' taraf 1 and -140 otherwise. Each article in the loop receives this full set.
                    If dt_mh.Rows.Count > 0 Then
                        If Val(dt.Rows(i1).Item("taraf")) = 1 Then
                            objDbfunctions.FunQry("insert into sanad2markazhazine select " & Trim(id_salmali) & " as  salmali,  " & Ser & " as  code_s, '" & Val(r) & "' as r, '" & code_a & "' as code_a,'" & code_sh & "' as  code_sh, '" & code_b & "' as  code_b, '" & code_da & "' as code_da, '" & code_dy & "' as code_dy,  28 as code_goroh,  code_zirgoroh, sum(  ABS(mab)) as mab,  code_m1,  code_m2,  code_m3 from sanad2markazhazine where   salmali='" & id_salmali & "'  " & str1 & "  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' group by    code_goroh,  code_zirgoroh,  code_m1,  code_m2,  code_m3 ", ClsFunction.DataType.DataTable)
                        Else
                            objDbfunctions.FunQry("insert into sanad2markazhazine select " & Trim(id_salmali) & " as  salmali,  " & Ser & " as  code_s, '" & Val(r) & "' as r, '" & code_a & "' as code_a,'" & code_sh & "' as  code_sh, '" & code_b & "' as  code_b, '" & code_da & "' as code_da, '" & code_dy & "' as code_dy,  28 as code_goroh,  code_zirgoroh, -1*  sum(  ABS(mab))  as mab,  code_m1,  code_m2,  code_m3 from sanad2markazhazine where   salmali='" & id_salmali & "'  " & str1 & "  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' group by    code_goroh,  code_zirgoroh,  code_m1,  code_m2,  code_m3 ", ClsFunction.DataType.DataTable)
                        End If
                    End If

                    ' r advances once per grouped row, after its cost-center rows have used the
                    ' current value.
                    r = r + 1

                Catch ex As Exception
                    ' Any failure while building a summary article ends the function with False.
                    ' Earlier articles and copies remain.
                    Exit Function
                End Try
            Next
            ' Every selected source article gets CodeSEtebar = Ser, using the same (code_s, r)
            ' filter that chose the amounts.
            objDbfunctions.FunQry("update sanad2 set CodeSEtebar=" & Ser & "  where   salmali='" & id_salmali & "'  " & str1 & " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)

        End If
        ' Drops the reference to the DataSet filled by the lookups at the start.
        ds = Nothing
        ' Reached only after every insert and update above has run without leaving early.
        sabt_Form_Kh_etebar = True

' Target of the jump taken when DataGridView2 has no rows; the return value set at the start stays
' False.
ex:
    End Function
End Class
