' Turns the receipts ticked on Form_Kh_AsnadVosola into accounting voucher lines: a header row in
' sanad1 plus numbered article rows in sanad2. The voucher is either new, getting the next code_s,
' or the one selected in DataGridView2, in which case lines are appended after its highest r.
' Every query is scoped by salmali and the code_a/code_sh/code_b/code_da/code_dy fields.
' QueryVosolTable runs the lookups that read samat and daryaft tables. Option Compare Text makes
' the = and < string comparisons below case-insensitive text comparisons.
Option Compare Text

Imports System.Data.SqlClient
Imports System.Data
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Windows.Forms
Imports CrystalDecisions.Shared
Imports System.Runtime.InteropServices.Marshal

Partial Public Class Form_sabt_sanada
    Inherits Form

    ''' <summary>
    ''' Returns True only when the run reaches the end, after writing the voucher lines and linking
    ''' the receipt to the voucher. Any early Exit Function leaves the False set on the next line.
    ''' Rows written before a later failure are not rolled back, because each command runs on its
    ''' own with no transaction.
    ''' </summary>
    Private Function sabt_Form_Kh_Form_Kh_AsnadVosol() As Boolean
        sabt_Form_Kh_Form_Kh_AsnadVosol = False
        Dim Da As New SqlClient.SqlDataAdapter
        Dim Ds As New DataSet
        Da.SelectCommand = New SqlClient.SqlCommand
        Da.SelectCommand.Connection = ClsFunction.setcon()
        Da.SelectCommand.Parameters.AddWithValue("@salmali", CStr(id_salmali))
        ' A Nothing scope code becomes an empty string so that the parameter carries a value. The
        ' inserts further down pass the raw fields instead.
        Da.SelectCommand.Parameters.AddWithValue("@code_a", If(code_a, ""))
        Da.SelectCommand.Parameters.AddWithValue("@code_sh", If(code_sh, ""))
        Da.SelectCommand.Parameters.AddWithValue("@code_b", If(code_b, ""))
        Da.SelectCommand.Parameters.AddWithValue("@code_da", If(code_da, ""))
        Da.SelectCommand.Parameters.AddWithValue("@code_dy", If(code_dy, ""))
        Dim cmd As SqlClient.SqlCommand
        Dim i1 As Integer
        i1 = 0
        Dim r As Integer
        r = 0
        ' Appending to an existing voucher needs a selected row in DataGridView2; with an empty
        ' grid the function returns False without writing anything.
        If sabt_new = False Then
            If DataGridView2.Rows.Count >= 1 Then
                ' @code_s is added only on this path, so the select texts used for a new voucher
                ' must not refer to it.
                Da.SelectCommand.Parameters.AddWithValue("@code_s", Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString))
                ' The highest article number in the selected voucher decides where new lines
                ' start. If the voucher has no lines, max returns NULL, which becomes "" and then
                ' Val gives 0, so r starts at 1.
                Da.SelectCommand.CommandText = "SELECT max(r) FROM  sanad2  where code_s=@code_s and  salmali=@salmali  and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy   "
                Da.SelectCommand.CommandType = CommandType.Text
                Da.Fill(Ds, "sanad2")

                Da.SelectCommand.CommandText = "SELECT date_s FROM  sanad1  where code_s=@code_s and  salmali=@salmali  and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy  "
                Da.SelectCommand.CommandType = CommandType.Text
                Da.Fill(Ds, "sanad1")
                ' Reads as (date_s = form date) = False, so it fires only when the trimmed texts
                ' differ. Under Option Compare Text, letter case is ignored in that comparison.
                If Trim(CStr(Ds.Tables("sanad1").Rows(0).Item(0))) = Trim(Form_Kh_AsnadVosola.TextBoxX2.Text) = False Then
                    Pmsgbox.ShowMessage(1, "تاریخ  فرم با تاریخ سند برابر نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    ' dg_show is called before every validation exit in this function.
                    dg_show()
                    Exit Function
                End If
                ' i1 carries the target voucher code, and r carries the next free article number,
                ' through every insert below.
                i1 = Val(DataGridView2.CurrentRow.Cells(0).Value.ToString)
                r = Val(Ds.Tables("sanad2").Rows(0).Item(0).ToString) + 1
            Else
                Exit Function
            End If
        End If
        If sabt_new = True Then
            ' The new voucher's date must not fall before the latest existing voucher date in this
            ' scope.
            Da.SelectCommand.CommandText = "SELECT max(date_s)  FROM  sanad1  where  salmali=@salmali  and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy  "
            Da.SelectCommand.CommandType = CommandType.Text
            Da.Fill(Ds, "sanad")

            ' The check compares strings, so it is chronological only when dates share one
            ' fixed-width layout, for example "1402/05/09" < "1402/11/01". With no earlier
            ' vouchers, max is NULL and ToString gives "", so no text sorts below it and the check
            ' passes. It also applies only when Form_sanad_ha1a.TestControlDate() returns True.
            If Form_Kh_AsnadVosola.TextBoxX2.Text < Ds.Tables("sanad").Rows(0).Item(0).ToString And Form_sanad_ha1a.TestControlDate() Then
                Pmsgbox.ShowMessage(1, "!تاریخ مورد نظر از اسناد قبلی کوچکتر می باشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                dg_show()
                Exit Function
            End If

            ' Numbers the new voucher one past the highest code_s in scope. max always returns one
            ' row, so the Else branch is not reached. An empty scope gives NULL, then "", then Val
            ' 0, so the first voucher gets 1.
            Da.SelectCommand.CommandText = "SELECT max(code_s) FROM  sanad1  where salmali=@salmali  and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy  "
            Da.SelectCommand.CommandType = CommandType.Text
            Da.Fill(Ds, "sanad11")
            Dim code_sanad As Integer
            If Ds.Tables("sanad11").Rows.Count > 0 Then
                code_sanad = Val(Ds.Tables("sanad11").Rows(0).Item(0).ToString) + 1
            Else
                code_sanad = 1
            End If

            Dim Cmb1 As New SqlClient.SqlCommand
            Cmb1.Connection = ClsFunction.setcon()
            ' The header is written with an empty sharh, taraz True, sabt_g False, and sabt_m
            ' taken from SabtSanadN.
            Cmb1.CommandText = "insert into sanad1(salmali,code_s,date_s,sharh,taraz,sabt_m,sabt_g,code_a,code_sh,code_b,code_da,code_dy)values(@salmali,@code_s,@date_s,@sharh,@taraz,@sabt_m,@sabt_g,@code_a,@code_sh,@code_b,@code_da,@code_dy)"

            Cmb1.Parameters.AddWithValue("@salmali", id_salmali)
            Cmb1.Parameters.AddWithValue("@code_s", code_sanad)
            Cmb1.Parameters.AddWithValue("@date_s", Form_Kh_AsnadVosola.TextBoxX2.Text)
            Cmb1.Parameters.AddWithValue("@sharh", "")
            Cmb1.Parameters.AddWithValue("@taraz", True)

            Cmb1.Parameters.AddWithValue("@sabt_m", SabtSanadN)
            Cmb1.Parameters.AddWithValue("@sabt_g", False)

            Cmb1.Parameters.AddWithValue("@code_a", code_a)
            Cmb1.Parameters.AddWithValue("@code_sh", code_sh)
            Cmb1.Parameters.AddWithValue("@code_b", code_b)
            Cmb1.Parameters.AddWithValue("@code_da", code_da)
            Cmb1.Parameters.AddWithValue("@code_dy", code_dy)
            Cmb1.ExecuteNonQuery()

            Dim CmbAtf As New SqlClient.SqlCommand
            CmbAtf.Connection = ClsFunction.setcon()
            ' Atf is set to the new voucher's own code, and the row is matched on the same scope
            ' keys used to create it.
            CmbAtf.CommandText = "update sanad1 set Atf=@Atf  where code_s=@code_s and salmali=@salmali and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy "
            CmbAtf.CommandType = CommandType.Text
            CmbAtf.Parameters.AddWithValue("@Atf", CStr(code_sanad))
            CmbAtf.Parameters.AddWithValue("@code_s", CStr(code_sanad))
            CmbAtf.Parameters.AddWithValue("@salmali", CStr(id_salmali))
            CmbAtf.Parameters.AddWithValue("@code_a", If(code_a, ""))
            CmbAtf.Parameters.AddWithValue("@code_sh", If(code_sh, ""))
            CmbAtf.Parameters.AddWithValue("@code_b", If(code_b, ""))
            CmbAtf.Parameters.AddWithValue("@code_da", If(code_da, ""))
            CmbAtf.Parameters.AddWithValue("@code_dy", If(code_dy, ""))
            CmbAtf.ExecuteNonQuery()

            ' A new voucher's articles start at r = 1.
            i1 = code_sanad
            r = 1

        Else

            ' For an existing voucher, test_sand is asked about the selected code, and a False
            ' result stops the run before any line is written. For a new voucher the header
            ' already exists at this point.
            If test_sand(Val(DataGridView2.CurrentRow.Cells(0).Value.ToString), "") = False Then Exit Function
        End If
        Dim sharh_f As String
        sharh_f = ""
        ' sharh_f is built from the receipt number in TextBoxX1, the date in TextBoxX2, and t3
        ' when t3 is not empty.
        sharh_f = "وصول" & Trim(Form_Kh_AsnadVosola.TextBoxX1.Text) & " - " & Trim(Form_Kh_AsnadVosola.TextBoxX2.Text)
        If Form_Kh_AsnadVosola.t3.Text <> "" Then
            sharh_f = sharh_f & " - " & Trim(Form_Kh_AsnadVosola.t3.Text)
        End If
        Dim sharh_r As String
        sharh_r = ""
        ' Each ticked row of Form_Kh_AsnadVosola.DataGridView1 adds up to four sanad2 lines.
        ' sumDone turns False to True after the first ticked row, so the grouped, once-only lines
        ' are produced only on that pass.
        If Form_Kh_AsnadVosola.DataGridView1.RowCount > 0 Then
            Dim xi As Integer
            Dim sumDone As Boolean = False
            For xi = 0 To Form_Kh_AsnadVosola.DataGridView1.RowCount - 1
                ' Column 0 holds the tick. Unticked rows add nothing and leave r unchanged.
                If Form_Kh_AsnadVosola.DataGridView1.GetRow(xi).Cells(0).Value = True Then

                    ' The article description is the label, the receipt number, and cell 6,
                    ' followed by cells 14 and 5 when they are non-empty, each joined with " - ".
                    sharh_r = "وصول " & Trim(Form_Kh_AsnadVosola.TextBoxX1.Text) & " - " & Trim(Form_Kh_AsnadVosola.DataGridView1.GetRow(xi).Cells(6).Value.ToString)

                    If Trim(Form_Kh_AsnadVosola.DataGridView1.GetRow(xi).Cells(14).Value.ToString) <> "" Then
                        sharh_r = sharh_r & " - " & Trim(Form_Kh_AsnadVosola.DataGridView1.GetRow(xi).Cells(14).Value.ToString)
                    End If
                    If Trim(Form_Kh_AsnadVosola.DataGridView1.GetRow(xi).Cells(5).Value.ToString) <> "" Then
                        sharh_r = sharh_r & " - " & Trim(Form_Kh_AsnadVosola.DataGridView1.GetRow(xi).Cells(5).Value.ToString)
                    End If

                    Dim qry_daryaft As String
                    qry_daryaft = ""
                    ' The per-cheque query fetches the payer account codes from code_hasab, joined
                    ' through daryaft1kh's *_daryaftkonande columns, along with the cheque amount.
                    ' Columns 0 to 5 are code_g, code_k, code_m, code_t, code_t2 and code_h, and
                    ' column 6 is mablag_chek. The insert below reads them by these positions.
                    qry_daryaft = "  SELECT        code_hasab.code_g, code_hasab.code_k, code_hasab.code_m, code_hasab.code_t, code_hasab.code_t2, code_hasab.code_h, daryaft2.mablag_chek "
                    qry_daryaft += " FROM            daryaft1kh INNER JOIN"
                    qry_daryaft += "         code_hasab ON daryaft1kh.salmali = code_hasab.salmali AND daryaft1kh.code_g_daryaftkonande = code_hasab.code_g AND daryaft1kh.code_k_daryaftkonande = code_hasab.code_k AND "
                    qry_daryaft += "   daryaft1kh.code_m_daryaftkonande = code_hasab.code_m AND daryaft1kh.code_t_daryaftkonande = code_hasab.code_t AND daryaft1kh.code_t2_daryaftkonande = code_hasab.code_t2 AND "
                    qry_daryaft += "   daryaft1kh.code_dy = code_hasab.code_dy AND daryaft1kh.code_da = code_hasab.code_da INNER JOIN"
                    qry_daryaft += "   daryaft2 ON daryaft1kh.salmali = daryaft2.salmali AND daryaft1kh.code_d = daryaft2.IdDa"
                    ' The row is chosen by daryaft2's id, taken from grid cell 35 through Val and
                    ' built into the SQL text rather than passed as a parameter.
                    qry_daryaft = qry_daryaft & " WHERE        (daryaft2.salmali = daryaft1kh.salmali) AND (daryaft2.IdDa = daryaft1kh.code_d) AND (daryaft1kh.code_dy = '1') and id ='" & Val(Form_Kh_AsnadVosola.DataGridView1.GetRow(xi).Cells(35).Value.ToString) & "'  "

                    Dim tr1 As New DataTable
                    ' When samat has SabtTDAsnadV = 1 for this branch, the account line is built
                    ' once from a grouped sum over the whole collection (daryaft2.IdVo =
                    ' TextBoxX1) instead of once per cheque, and that summary query is built and
                    ' run only while handling the first ticked grid row.
                    tr1 = QueryVosolTable(" select SabtTDAsnadV from samat where SabtTDAsnadV =1  and  code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy", New SqlParameter("@code_a", If(code_a, "")), New SqlParameter("@code_sh", If(code_sh, "")), New SqlParameter("@code_b", If(code_b, "")), New SqlParameter("@code_da", If(code_da, "")), New SqlParameter("@code_dy", If(code_dy, "")))
                    If tr1.Rows.Count > 0 And Not sumDone Then
                        qry_daryaft = "  SELECT        code_hasab.code_g, code_hasab.code_k, code_hasab.code_m, code_hasab.code_t, code_hasab.code_t2, code_hasab.code_h, sum(daryaft2.mablag_chek) as mablag_chek  "
                        qry_daryaft += " FROM            daryaft1kh INNER JOIN"
                        qry_daryaft += "         code_hasab ON daryaft1kh.salmali = code_hasab.salmali AND daryaft1kh.code_g_daryaftkonande = code_hasab.code_g AND daryaft1kh.code_k_daryaftkonande = code_hasab.code_k AND "
                        qry_daryaft += "   daryaft1kh.code_m_daryaftkonande = code_hasab.code_m AND daryaft1kh.code_t_daryaftkonande = code_hasab.code_t AND daryaft1kh.code_t2_daryaftkonande = code_hasab.code_t2 AND "
                        qry_daryaft += "   daryaft1kh.code_dy = code_hasab.code_dy AND daryaft1kh.code_da = code_hasab.code_da INNER JOIN"
                        qry_daryaft += "   daryaft2 ON daryaft1kh.salmali = daryaft2.salmali AND daryaft1kh.code_d = daryaft2.IdDa"
                        qry_daryaft = qry_daryaft & " WHERE        (daryaft2.salmali = daryaft1kh.salmali) AND (daryaft2.IdDa = daryaft1kh.code_d) AND (daryaft1kh.code_dy = '1') and daryaft2.IdVo ='" & Val(Form_Kh_AsnadVosola.TextBoxX1.Text) & "' and daryaft2.salmali=@salmali group by     code_hasab.code_g, code_hasab.code_k, code_hasab.code_m, code_hasab.code_t, code_hasab.code_t2, code_hasab.code_h  "

                    End If
                    ' In summary mode, rows after the first keep this empty table, so the payer
                    ' debit line is skipped for them.
                    Dim datable_daryaf As New DataTable
                    If tr1.Rows.Count = 0 Then
                        ' Both query forms receive @salmali. Only the summary text refers to it.
                        datable_daryaf = QueryVosolTable(qry_daryaft, New SqlParameter("@salmali", CStr(id_salmali)))
                    Else
                        If Not sumDone Then
                            datable_daryaf = QueryVosolTable(qry_daryaft, New SqlParameter("@salmali", CStr(id_salmali)))
                        End If
                    End If
                    Dim ttnk = New DataTable
                    ' A samat row with AdamSabtBank = '1' for this scope suppresses both the payer
                    ' debit line and the 701001001 credit line. The 916002 and 915002 pair is
                    ' still written.
                    ttnk = QueryVosolTable(" select AdamSabtBank from samat where  AdamSabtBank ='1' and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy", New SqlParameter("@code_a", If(code_a, "")), New SqlParameter("@code_sh", If(code_sh, "")), New SqlParameter("@code_b", If(code_b, "")), New SqlParameter("@code_da", If(code_da, "")), New SqlParameter("@code_dy", If(code_dy, "")))

                    ' Uses the first result row only. For a per-cheque query that is the cheque's
                    ' own payer account; for the grouped query it is the first account group's
                    ' summed amount.
                    If datable_daryaf.Rows.Count > 0 And ttnk.Rows.Count = 0 Then

                        Dim Cmb2 As New SqlClient.SqlCommand
                        Cmb2.Connection = ClsFunction.setcon()
                        Cmb2.CommandText = "insert into sanad2(salmali,code_s,r,code_h,code_g,code_k,code_m,code_t,code_mh,sharh_articl,mab_bad,mab_bas,code_h_m,sh_fish,code_a,code_sh,code_b,code_da,code_dy,code_t2,code_goroh,code_zirgoroh,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_h,@code_g,@code_k,@code_m,@code_t,@code_mh,@sharh_articl,@mab_bad,@mab_bas,@code_h_m,@sh_fish,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_t2,@code_goroh,@code_zirgoroh,@sh_atf,@noe_atf)"

                        Cmb2.Parameters.AddWithValue("@salmali", id_salmali)
                        Cmb2.Parameters.AddWithValue("@code_s", i1)
                        Cmb2.Parameters.AddWithValue("@r", r)
                        ' code_h and code_h_m both take the code_h column from the lookup.
                        ' code_mh, the group fields and mab_bas are 0.
                        Cmb2.Parameters.AddWithValue("@code_h", Trim(datable_daryaf.Rows(0).Item(5).ToString))
                        Cmb2.Parameters.AddWithValue("@code_g", Val(datable_daryaf.Rows(0).Item(0).ToString))
                        Cmb2.Parameters.AddWithValue("@code_k", Val(datable_daryaf.Rows(0).Item(1).ToString))
                        Cmb2.Parameters.AddWithValue("@code_m", Val(datable_daryaf.Rows(0).Item(2).ToString))
                        Cmb2.Parameters.AddWithValue("@code_t", Val(datable_daryaf.Rows(0).Item(3).ToString))
                        Cmb2.Parameters.AddWithValue("@code_mh", 0)
                        Cmb2.Parameters.AddWithValue("@sharh_articl", sharh_r)
                        ' The debit side is the cheque amount, or the grouped sum in summary mode.
                        ' The Val conversion turns a NULL into 0.
                        Cmb2.Parameters.AddWithValue("@mab_bad", Val(datable_daryaf.Rows(0).Item(6).ToString))
                        Cmb2.Parameters.AddWithValue("@mab_bas", 0)
                        Cmb2.Parameters.AddWithValue("@code_h_m", Trim(datable_daryaf.Rows(0).Item(5).ToString))
                        ' sh_fish holds grid cell 5, and sh_atf holds the receipt number from
                        ' TextBoxX1 through Val. Every line in the loop fills these fields the
                        ' same way, except that the summary credit line leaves sh_fish empty.
                        Cmb2.Parameters.AddWithValue("@sh_fish", Trim(Form_Kh_AsnadVosola.DataGridView1.GetRow(xi).Cells(5).Value.ToString))
                        Cmb2.Parameters.AddWithValue("@code_a", code_a)
                        Cmb2.Parameters.AddWithValue("@code_sh", code_sh)
                        Cmb2.Parameters.AddWithValue("@code_b", code_b)
                        Cmb2.Parameters.AddWithValue("@code_da", code_da)
                        Cmb2.Parameters.AddWithValue("@code_dy", code_dy)
                        Cmb2.Parameters.AddWithValue("@code_t2", Val(datable_daryaf.Rows(0).Item(4).ToString))
                        Cmb2.Parameters.AddWithValue("@code_goroh", 0)
                        Cmb2.Parameters.AddWithValue("@code_zirgoroh", 0)
                        Cmb2.Parameters.AddWithValue("@sh_atf", Val(Form_Kh_AsnadVosola.TextBoxX1.Text))
                        Cmb2.Parameters.AddWithValue("@noe_atf", "وصول")
                        Cmb2.ExecuteNonQuery()
                        ' r is incremented after each insert, so article numbers stay consecutive
                        ' within the voucher whichever lines are skipped.
                        r = r + 1

                    End If

                    If ttnk.Rows.Count = 0 Then
                        ' Without SabtTDAsnadV, a credit to the fixed account 701001001 is written
                        ' for each cheque, using the row's amount from cell 4.
                        If tr1.Rows.Count = 0 Then
                            Dim Cmb2 As New SqlClient.SqlCommand
                            Cmb2.Connection = ClsFunction.setcon()
                            Cmb2.CommandText = "insert into sanad2(salmali,code_s,r,code_h,code_g,code_k,code_m,code_t,code_mh,sharh_articl,mab_bad,mab_bas,code_h_m,sh_fish,code_a,code_sh,code_b,code_da,code_dy,code_t2,code_goroh,code_zirgoroh,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_h,@code_g,@code_k,@code_m,@code_t,@code_mh,@sharh_articl,@mab_bad,@mab_bas,@code_h_m,@sh_fish,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_t2,@code_goroh,@code_zirgoroh,@sh_atf,@noe_atf)"

                            Cmb2.Parameters.AddWithValue("@salmali", id_salmali)
                            Cmb2.Parameters.AddWithValue("@code_s", i1)
                            Cmb2.Parameters.AddWithValue("@r", r)
                            Cmb2.Parameters.AddWithValue("@code_h", "701001001")
                            Cmb2.Parameters.AddWithValue("@code_g", 7)
                            Cmb2.Parameters.AddWithValue("@code_k", 1)
                            Cmb2.Parameters.AddWithValue("@code_m", 1)
                            Cmb2.Parameters.AddWithValue("@code_t", 1)
                            Cmb2.Parameters.AddWithValue("@code_mh", 0)
                            Cmb2.Parameters.AddWithValue("@sharh_articl", sharh_r)
                            Cmb2.Parameters.AddWithValue("@mab_bad", 0)
                            Cmb2.Parameters.AddWithValue("@mab_bas", Val(Form_Kh_AsnadVosola.DataGridView1.GetRow(xi).Cells(4).Value.ToString))
                            Cmb2.Parameters.AddWithValue("@code_h_m", "701001001")
                            Cmb2.Parameters.AddWithValue("@sh_fish", Trim(Form_Kh_AsnadVosola.DataGridView1.GetRow(xi).Cells(5).Value.ToString))
                            Cmb2.Parameters.AddWithValue("@code_a", code_a)
                            Cmb2.Parameters.AddWithValue("@code_sh", code_sh)
                            Cmb2.Parameters.AddWithValue("@code_b", code_b)
                            Cmb2.Parameters.AddWithValue("@code_da", code_da)
                            Cmb2.Parameters.AddWithValue("@code_dy", code_dy)
                            Cmb2.Parameters.AddWithValue("@code_t2", 0)
                            Cmb2.Parameters.AddWithValue("@code_goroh", 0)
                            Cmb2.Parameters.AddWithValue("@code_zirgoroh", 0)
                            Cmb2.Parameters.AddWithValue("@sh_atf", Val(Form_Kh_AsnadVosola.TextBoxX1.Text))
                            Cmb2.Parameters.AddWithValue("@noe_atf", "وصول")
                            Cmb2.ExecuteNonQuery()
                            r = r + 1
                        Else
                            ' In summary mode, one credit to 701001001 is written on the first
                            ' ticked row, for the total shown in t1. Both "," and "،" separators
                            ' are stripped so that Val reads the whole number; for example
                            ' "1,250,000" becomes 1250000.
                            If Not sumDone Then
                                Dim Cmb2 As New SqlClient.SqlCommand
                                Cmb2.Connection = ClsFunction.setcon()
                                Cmb2.CommandText = "insert into sanad2(salmali,code_s,r,code_h,code_g,code_k,code_m,code_t,code_mh,sharh_articl,mab_bad,mab_bas,code_h_m,sh_fish,code_a,code_sh,code_b,code_da,code_dy,code_t2,code_goroh,code_zirgoroh,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_h,@code_g,@code_k,@code_m,@code_t,@code_mh,@sharh_articl,@mab_bad,@mab_bas,@code_h_m,@sh_fish,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_t2,@code_goroh,@code_zirgoroh,@sh_atf,@noe_atf)"

                                Cmb2.Parameters.AddWithValue("@salmali", id_salmali)
                                Cmb2.Parameters.AddWithValue("@code_s", i1)
                                Cmb2.Parameters.AddWithValue("@r", r)
                                Cmb2.Parameters.AddWithValue("@code_h", "701001001")
                                Cmb2.Parameters.AddWithValue("@code_g", 7)
                                Cmb2.Parameters.AddWithValue("@code_k", 1)
                                Cmb2.Parameters.AddWithValue("@code_m", 1)
                                Cmb2.Parameters.AddWithValue("@code_t", 1)
                                Cmb2.Parameters.AddWithValue("@code_mh", 0)
                                Cmb2.Parameters.AddWithValue("@sharh_articl", sharh_r)
                                Cmb2.Parameters.AddWithValue("@mab_bad", 0)
                                Cmb2.Parameters.AddWithValue("@mab_bas", Val(Form_Kh_AsnadVosola.t1.Text.Replace(",", "").Replace("،", "")))
                                Cmb2.Parameters.AddWithValue("@code_h_m", "701001001")
                                Cmb2.Parameters.AddWithValue("@sh_fish", "")
                                Cmb2.Parameters.AddWithValue("@code_a", code_a)
                                Cmb2.Parameters.AddWithValue("@code_sh", code_sh)
                                Cmb2.Parameters.AddWithValue("@code_b", code_b)
                                Cmb2.Parameters.AddWithValue("@code_da", code_da)
                                Cmb2.Parameters.AddWithValue("@code_dy", code_dy)
                                Cmb2.Parameters.AddWithValue("@code_t2", 0)
                                Cmb2.Parameters.AddWithValue("@code_goroh", 0)
                                Cmb2.Parameters.AddWithValue("@code_zirgoroh", 0)
                                Cmb2.Parameters.AddWithValue("@sh_atf", Val(Form_Kh_AsnadVosola.TextBoxX1.Text))
                                Cmb2.Parameters.AddWithValue("@noe_atf", "وصول")
                                Cmb2.ExecuteNonQuery()
                                r = r + 1
                            End If
                        End If

                    End If


                    ' This line and the next are written for every ticked row regardless of the
                    ' samat flags. They are a 916002 debit and a 915002 credit, each for the cell
                    ' 4 amount, so the pair nets to zero.
                    Dim cmb2_2 As New SqlClient.SqlCommand
                    cmb2_2.Connection = ClsFunction.setcon()
                    cmb2_2.CommandText = "insert into sanad2(salmali,code_s,r,code_h,code_g,code_k,code_m,code_t,code_mh,sharh_articl,mab_bad,mab_bas,code_h_m,sh_fish,code_a,code_sh,code_b,code_da,code_dy,code_t2,code_goroh,code_zirgoroh,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_h,@code_g,@code_k,@code_m,@code_t,@code_mh,@sharh_articl,@mab_bad,@mab_bas,@code_h_m,@sh_fish,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_t2,@code_goroh,@code_zirgoroh,@sh_atf,@noe_atf)"
                    cmb2_2.Parameters.AddWithValue("@salmali", id_salmali)
                    cmb2_2.Parameters.AddWithValue("@code_s", i1)
                    cmb2_2.Parameters.AddWithValue("@r", r)
                    cmb2_2.Parameters.AddWithValue("@code_h", "916002")
                    cmb2_2.Parameters.AddWithValue("@code_g", 9)
                    cmb2_2.Parameters.AddWithValue("@code_k", 16)
                    cmb2_2.Parameters.AddWithValue("@code_m", 2)
                    cmb2_2.Parameters.AddWithValue("@code_t", 0)
                    ' code_mh comes from cell 13, and code_goroh and code_zirgoroh come from cells
                    ' 32 and 33.
                    cmb2_2.Parameters.AddWithValue("@code_mh", Val(Form_Kh_AsnadVosola.DataGridView1.GetRow(xi).Cells(13).Value.ToString))
                    cmb2_2.Parameters.AddWithValue("@sharh_articl", sharh_r)
                    cmb2_2.Parameters.AddWithValue("@mab_bad", Val(Form_Kh_AsnadVosola.DataGridView1.GetRow(xi).Cells(4).Value.ToString))
                    cmb2_2.Parameters.AddWithValue("@mab_bas", 0)
                    ' A positive detail code is appended as text to the account code. For example,
                    ' cell 13 = "45" gives code_h_m "91600245", while 0 or a blank cell keeps
                    ' "916002".
                    If Val(Form_Kh_AsnadVosola.DataGridView1.GetRow(xi).Cells(13).Value.ToString) > 0 Then
                        cmb2_2.Parameters.AddWithValue("@code_h_m", "916002" & Trim(Form_Kh_AsnadVosola.DataGridView1.GetRow(xi).Cells(13).Value.ToString))
                    Else
                        cmb2_2.Parameters.AddWithValue("@code_h_m", "916002")
                    End If
                    cmb2_2.Parameters.AddWithValue("@sh_fish", Trim(Form_Kh_AsnadVosola.DataGridView1.GetRow(xi).Cells(5).Value.ToString))
                    cmb2_2.Parameters.AddWithValue("@code_a", code_a)
                    cmb2_2.Parameters.AddWithValue("@code_sh", code_sh)
                    cmb2_2.Parameters.AddWithValue("@code_b", code_b)
                    cmb2_2.Parameters.AddWithValue("@code_da", code_da)
                    cmb2_2.Parameters.AddWithValue("@code_dy", code_dy)
                    cmb2_2.Parameters.AddWithValue("@code_t2", 0)
                    cmb2_2.Parameters.AddWithValue("@code_goroh", Val(Form_Kh_AsnadVosola.DataGridView1.GetRow(xi).Cells(32).Value.ToString))
                    cmb2_2.Parameters.AddWithValue("@code_zirgoroh", Val(Form_Kh_AsnadVosola.DataGridView1.GetRow(xi).Cells(33).Value.ToString))
                    cmb2_2.Parameters.AddWithValue("@sh_atf", Val(Form_Kh_AsnadVosola.TextBoxX1.Text))
                    cmb2_2.Parameters.AddWithValue("@noe_atf", "وصول")
                    cmb2_2.ExecuteNonQuery()
                    r = r + 1

                    Dim Cmb3 As New SqlClient.SqlCommand
                    Cmb3.Connection = ClsFunction.setcon()
                    Cmb3.CommandText = "insert into sanad2(salmali,code_s,r,code_h,code_g,code_k,code_m,code_t,code_mh,sharh_articl,mab_bad,mab_bas,code_h_m,sh_fish,code_a,code_sh,code_b,code_da,code_dy,code_t2,code_goroh,code_zirgoroh,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_h,@code_g,@code_k,@code_m,@code_t,@code_mh,@sharh_articl,@mab_bad,@mab_bas,@code_h_m,@sh_fish,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_t2,@code_goroh,@code_zirgoroh,@sh_atf,@noe_atf)"
                    Cmb3.Parameters.AddWithValue("@salmali", id_salmali)
                    Cmb3.Parameters.AddWithValue("@code_s", i1)
                    Cmb3.Parameters.AddWithValue("@r", r)
                    Cmb3.Parameters.AddWithValue("@code_h", "915002")
                    Cmb3.Parameters.AddWithValue("@code_g", 9)
                    Cmb3.Parameters.AddWithValue("@code_k", 15)
                    Cmb3.Parameters.AddWithValue("@code_m", 2)
                    Cmb3.Parameters.AddWithValue("@code_t", 0)
                    ' The credit side uses cell 11 for code_mh and cells 25 and 26 for the group
                    ' codes, with the same suffix rule on code_h_m.
                    Cmb3.Parameters.AddWithValue("@code_mh", Val(Form_Kh_AsnadVosola.DataGridView1.GetRow(xi).Cells(11).Value.ToString))
                    Cmb3.Parameters.AddWithValue("@sharh_articl", sharh_r)
                    Cmb3.Parameters.AddWithValue("@mab_bad", 0)
                    Cmb3.Parameters.AddWithValue("@mab_bas", Val(Form_Kh_AsnadVosola.DataGridView1.GetRow(xi).Cells(4).Value.ToString))
                    If Val(Form_Kh_AsnadVosola.DataGridView1.GetRow(xi).Cells(11).Value.ToString) > 0 Then
                        Cmb3.Parameters.AddWithValue("@code_h_m", "915002" & Trim(Form_Kh_AsnadVosola.DataGridView1.GetRow(xi).Cells(11).Value.ToString))
                    Else
                        Cmb3.Parameters.AddWithValue("@code_h_m", "915002")
                    End If
                    Cmb3.Parameters.AddWithValue("@sh_fish", Trim(Form_Kh_AsnadVosola.DataGridView1.GetRow(xi).Cells(5).Value.ToString))
                    Cmb3.Parameters.AddWithValue("@code_a", code_a)
                    Cmb3.Parameters.AddWithValue("@code_sh", code_sh)
                    Cmb3.Parameters.AddWithValue("@code_b", code_b)
                    Cmb3.Parameters.AddWithValue("@code_da", code_da)
                    Cmb3.Parameters.AddWithValue("@code_dy", code_dy)
                    Cmb3.Parameters.AddWithValue("@code_t2", 0)
                    Cmb3.Parameters.AddWithValue("@code_goroh", Val(Form_Kh_AsnadVosola.DataGridView1.GetRow(xi).Cells(25).Value.ToString))
                    Cmb3.Parameters.AddWithValue("@code_zirgoroh", Val(Form_Kh_AsnadVosola.DataGridView1.GetRow(xi).Cells(26).Value.ToString))
                    Cmb3.Parameters.AddWithValue("@sh_atf", Val(Form_Kh_AsnadVosola.TextBoxX1.Text))
                    Cmb3.Parameters.AddWithValue("@noe_atf", "وصول")
                    Cmb3.ExecuteNonQuery()
                    r = r + 1
                    ' sumDone is set after the first ticked row whether or not summary mode is on.
                    ' In per-cheque mode nothing reads it as a gate, so setting it there changes
                    ' nothing.
                    sumDone = True
                End If
            Next
        End If

        cmd = New SqlClient.SqlCommand
        cmd.Connection = ClsFunction.setcon()
        ' Stamps the voucher code on the daryaft1kh row with Noe = 2 whose code_d equals the
        ' receipt number. This is done even when no row was ticked.
        cmd.CommandText = " update daryaft1kh set sanad=@sanad where     Noe=2 and  code_d=@code_d and salmali=@salmali  and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy  "
        cmd.CommandType = CommandType.Text
        cmd.Parameters.AddWithValue("@code_d", CStr(Val(Form_Kh_AsnadVosola.TextBoxX1.Text)))
        cmd.Parameters.AddWithValue("@salmali", CStr(id_salmali))
        cmd.Parameters.AddWithValue("@code_a", If(code_a, ""))
        cmd.Parameters.AddWithValue("@code_sh", If(code_sh, ""))
        cmd.Parameters.AddWithValue("@code_b", If(code_b, ""))
        cmd.Parameters.AddWithValue("@code_da", If(code_da, ""))
        cmd.Parameters.AddWithValue("@code_dy", If(code_dy, ""))
        cmd.Parameters.AddWithValue("@sanad", i1)
        cmd.ExecuteNonQuery()

        ' The voucher code is shown back on the receipt form.
        Form_Kh_AsnadVosola.t4.Text = i1

        Ds = Nothing

        ' Success is reported only after the header, the lines and the daryaft1kh link have all
        ' been written.
        sabt_Form_Kh_Form_Kh_AsnadVosol = True
    End Function

    ''' <summary>
    ''' Runs a parameterised text query and returns every row as a DataTable. Fill opens and closes
    ''' the connection itself when it is closed. A select with no match returns an empty table,
    ''' which callers test through Rows.Count.
    ''' </summary>
    Private Function QueryVosolTable(ByVal commandText As String, ByVal ParamArray parameters() As SqlParameter) As DataTable
        Dim table As New DataTable
        Dim command As New SqlClient.SqlCommand(commandText, ClsFunction.setcon())
        command.CommandType = CommandType.Text
        ' Callers pass new SqlParameter objects on every call, which matters because a parameter
        ' cannot belong to two commands at once.
        command.Parameters.AddRange(parameters)
        Dim adapter As New SqlClient.SqlDataAdapter(command)
        adapter.Fill(table)
        Return table
    End Function
End Class
