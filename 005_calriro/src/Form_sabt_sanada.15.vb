' Writes voucher lines into sanad2 for the ticked cheques in Form_Kh_Vosol1.DataGridView1, either
' under a new sanad1 header or added to the voucher selected in DataGridView2. sabt_Form_Kh_Vosol
' first checks the form's date, then fixes the voucher number code_sanad and the next row number
' r. It then walks every ticked grid row and inserts lines whose accounts come from grid cells,
' from nagde_vagozari_bank_show and daryaft_daramad, and from preset accounts named in pish_farz.
' Every query and insert is limited by the same six scope values from set_data, which
' AddSalmaliParams adds to the parameterized commands. Option Compare Text makes the date checks
' plain text comparisons.
Option Compare Text

Imports System.Data.SqlClient
Imports System.Math

Partial Public Class Form_sabt_sanada
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Returns True only when it reaches its last statement; every Exit Function before that
    ''' returns False, the default for a Boolean function, and writes nothing to sanad2. sabt_new
    ''' picks the voucher: False adds lines to the voucher in the current row of DataGridView2, True
    ''' inserts a new sanad1 header first. In both cases code_sanad and r are fixed before the loop,
    ''' and every sanad2 insert after that uses them.
    ''' </summary>
    Private Function sabt_Form_Kh_Vosol() As Boolean

        ' db_show on the other form runs before its grid and text boxes are read here. It runs
        ' again at the end, after c1 changes.
        Form_Kh_Vosol1.db_show()

        Dim tabel1 As DataTable
        Dim Tabel2 As DataTable

        Dim dr1 As DataRow

        Dim mycom, command As SqlCommand

        Dim code_sanad As Integer
        Dim sharh As String
        Dim r, rr As Integer
        Dim Adp As SqlDataAdapter
        Dim set_ds As DataSet
        Dim i As Integer
        Dim f_namber As Integer
        Dim imp As Boolean = False
        ' One adapter and one DataSet serve all the header queries. Each Fill names its own table
        ' (sanad2, sanad1, sanad, sanad11), so results land in separate DataTables and no later
        ' read sees rows from an earlier query.
        Adp = New SqlDataAdapter
        set_ds = New DataSet
        Adp.SelectCommand = New SqlCommand
        Adp.SelectCommand.Connection = ClsFunction.setcon
        ' code_sanad and r stay 0 until one of the two branches below sets them; the loop writes
        ' lines under whatever values they hold.
        code_sanad = 0
        r = 0


        ' This branch adds lines to an existing voucher, whose number is cell 0 of the current row
        ' of DataGridView2.
        If sabt_new = False Then

            ' With no rows in DataGridView2 there is no voucher to add to, so the method returns
            ' False before any query runs.
            If DataGridView2.Rows.Count < 1 Then Exit Function

            ' MAX over no matching rows still returns one row holding NULL, so Rows(0) exists even
            ' for a voucher that has no lines yet; the r calculation below turns that NULL into 0.
            Adp.SelectCommand.CommandText = "SELECT max(r) FROM  sanad2  where code_s=@code_s" _
                                 & " and  salmali=@salmali  and code_a=@code_a  and code_sh=@code_sh" _
                                 & " and code_b=@code_b and code_da=@code_da and code_dy=@code_dy  "
            Adp.SelectCommand.CommandType = CommandType.Text
            ' The SelectCommand is reused, so its parameters are cleared before each query;
            ' otherwise the last query's @code_s and scope parameters would stay on it and be
            ' added a second time.
            Adp.SelectCommand.Parameters.Clear()
            Adp.SelectCommand.Parameters.AddWithValue("@code_s", Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString))
            AddSalmaliParams(Adp.SelectCommand)
            Adp.Fill(set_ds, "sanad2")


            ' Reads the voucher's own date; lines are only added when the form's date in t2 equals
            ' it.
            Adp.SelectCommand.CommandText = "SELECT date_s FROM  sanad1  where code_s=@code_s" _
                                 & " and  salmali=@salmali  and code_a=@code_a  and code_sh=@code_sh" _
                                 & " and code_b=@code_b and code_da=@code_da and code_dy=@code_dy  "
            Adp.SelectCommand.CommandType = CommandType.Text
            Adp.SelectCommand.Parameters.Clear()
            Adp.SelectCommand.Parameters.AddWithValue("@code_s", Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString))
            AddSalmaliParams(Adp.SelectCommand)
            Adp.Fill(set_ds, "sanad1")


            ' Both sides are trimmed and, under Option Compare Text, compared as text. Any
            ' difference shows the error, refreshes the grid with dg_show and returns False before
            ' anything is written.
            If Trim(set_ds.Tables("sanad1").Rows(0).Item(0)) <> Trim(Form_Kh_Vosol1.t2.Text) Then Pmsgbox.ShowMessage(1, "تاریخ  فرم با تاریخ سند برابر نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) : dg_show() : Exit Function

            ' Val reads the leading number in the cell text; text that does not start with a
            ' number gives 0.
            code_sanad = Val(DataGridView2.CurrentRow.Cells(0).Value.ToString)

            ' Example: if the voucher's lines run up to 7, MAX returns 7 and the first new line
            ' gets r = 8. If it has no lines, the NULL becomes "" through ToString, Val gives 0,
            ' and r starts at 1.
            r = Val(set_ds.Tables("sanad2").Rows(0).Item(0).ToString) + 1
        End If


        ' This branch creates a new voucher. It checks the date, takes the next free number,
        ' inserts the sanad1 header, and starts line numbering at 1.
        If sabt_new = True Then

            ' Gets the latest date_s among all vouchers in the current scope; the check below
            ' compares the form's date with it.
            Adp.SelectCommand.CommandText = "SELECT max(date_s)  FROM  sanad1   where  salmali=@salmali  and code_a=@code_a  and code_sh=@code_sh" _
                               & " and code_b=@code_b and code_da=@code_da and code_dy=@code_dy  "
            Adp.SelectCommand.CommandType = CommandType.Text
            Adp.SelectCommand.Parameters.Clear()
            AddSalmaliParams(Adp.SelectCommand)
            Adp.Fill(set_ds, "sanad")

            ' Both dates are strings, so under Option Compare Text this is a text comparison. It
            ' orders dates correctly only when both use the same fixed-width layout. The error
            ' comes only when t2 sorts before the latest date and Form_sanad_ha1a.TestControlDate
            ' is True; And does not short-circuit, so TestControlDate is evaluated every time.
            ' With no earlier voucher the MAX is NULL, its text is "", and no non-empty t2 sorts
            ' before it.
            If Form_Kh_Vosol1.t2.Text < set_ds.Tables("sanad").Rows(0).Item(0).ToString And Form_sanad_ha1a.TestControlDate Then
                dg_show()
                ' Exit Function here returns False with nothing written, because the header insert
                ' comes after this check.
                Pmsgbox.ShowMessage(1, "!تاریخ مورد نظر از اسناد قبلی کوچکتر می باشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) : Exit Function
            End If

            ' The next voucher number is one more than the largest code_s within the same six
            ' scope values, so numbering runs separately for each scope.
            Adp.SelectCommand.CommandText = "SELECT max(code_s) FROM  sanad1   where  salmali=@salmali  and code_a=@code_a  and code_sh=@code_sh" _
                               & " and code_b=@code_b and code_da=@code_da and code_dy=@code_dy  "
            Adp.SelectCommand.CommandType = CommandType.Text
            Adp.SelectCommand.Parameters.Clear()
            AddSalmaliParams(Adp.SelectCommand)
            Adp.Fill(set_ds, "sanad11")



            ' The MAX query returns one row even when the scope has no vouchers. Its NULL value
            ' becomes "" through ToString, Val gives 0, and f_namber becomes 1. Example: if the
            ' highest existing code_s is 41, f_namber is 42.
            If set_ds.Tables("sanad11").Rows.Count > 0 Then
                f_namber = Val(set_ds.Tables("sanad11").Rows(0).Item(0).ToString) + 1
            Else
                f_namber = 1
            End If


            ' Inserts the new header with the form's date from t2, an empty sharh, taraz True,
            ' sabt_g False and sabt_m from SabtSanadN. Its six scope columns match the filter
            ' every other query here uses, which is how the later update and lookups find this
            ' voucher.
            Dim com1 As SqlCommand = New SqlCommand
            com1.Connection = ClsFunction.setcon
            com1.CommandText = "insert into sanad1(salmali,code_s,date_s,sharh,taraz,sabt_m,sabt_g,code_a,code_sh,code_b,code_da,code_dy)values(@salmali,@code_s,@date_s,@sharh,@taraz,@sabt_m,@sabt_g,@code_a,@code_sh,@code_b,@code_da,@code_dy)"


            com1.Parameters.AddWithValue("@salmali", set_data.id_salmali)
            com1.Parameters.AddWithValue("@code_s", f_namber)
            com1.Parameters.AddWithValue("@date_s", Form_Kh_Vosol1.t2.Text)
            com1.Parameters.AddWithValue("@sharh", "")
            com1.Parameters.AddWithValue("@taraz", True)
            com1.Parameters.AddWithValue("@sabt_m", SabtSanadN)
            com1.Parameters.AddWithValue("@sabt_g", False)
            com1.Parameters.AddWithValue("@code_a", set_data.code_a)
            com1.Parameters.AddWithValue("@code_sh", set_data.code_sh)
            com1.Parameters.AddWithValue("@code_b", set_data.code_b)
            com1.Parameters.AddWithValue("@code_da", set_data.code_da)
            com1.Parameters.AddWithValue("@code_dy", set_data.code_dy)


            ' From here the header row exists, even if the loop below ends up writing no lines for
            ' it.
            com1.ExecuteNonQuery()

            ' Sets Atf on the new header to its own number. The row is found by code_s and the six
            ' scope values, all joined into the SQL text as quoted strings and run through
            ' objDbfunctions.FunQry.
            objDbfunctions.FunQry("update sanad1 set Atf='" & f_namber & "'  where code_s='" & f_namber & "' and salmali='" & set_data.id_salmali & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "'" _
                               & " and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ", ClsFunction.DataType.DataTable)


            ' code_sanad is the voucher number every line below is written under. r starts at 1 because a
            ' new voucher has no lines.
            code_sanad = f_namber

            r = 1

        Else
            ' When adding to an existing voucher, test_sand is asked about that voucher number
            ' with an empty second argument. A False answer ends the method with False before any
            ' line is written. New vouchers skip this call, and existing ones have already passed
            ' the date check above.
            If Not test_sand(Val(DataGridView2.CurrentRow.Cells(0).Value.ToString), "") Then Exit Function
        End If

        ' Each grid row is one cheque. All lines for every ticked cheque go into the same voucher
        ' code_sanad, numbered on from r.
        For kh_v = 0 To Form_Kh_Vosol1.DataGridView1.Rows.Count - 1

            ' Rows whose tick cell (cell 6) holds DBNull are skipped. This test must come first
            ' because the Boolean comparison below cannot be made against DBNull.
            If Not IsDBNull(Form_Kh_Vosol1.DataGridView1.Rows(kh_v).Cells(6).Value) Then

                ' A ticked row can be handled by up to two of the three branches below: vosol
                ' True; vosol False with r3 unchecked; and r3 checked. The first two exclude each
                ' other, but the r3 test does not look at vosol, so when vosol is True and r3 is
                ' checked the row gets both sets of lines.
                If Form_Kh_Vosol1.DataGridView1.Rows(kh_v).Cells(6).Value = True Then


                    ' The vosol branch writes, in this order: the bank lines from
                    ' nagde_vagozari_bank_show, the lines from daryaft_daramad, a line for the
                    ' account in cell 8 with codes in cells 17 to 23, and a line for the account
                    ' in cell 10 with codes in cells 24 to 30. The last is always written; the
                    ' middle two only when set_narmafzar.NoeMali is not 4.
                    If Form_Kh_Vosol1.vosol = True Then

                        sharh = ""

                        ' The description is a fixed prefix, then the number in t1, a dash and
                        ' cell 2 of the row, then a dash and t4 when t4 is not blank after
                        ' trimming. Every line of this row carries the same sharh. Example: t1
                        ' "12", cell 2 "A7" and t4 "x" give the prefix followed by "12 - A7 - x".
                        sharh = "وصول کردن چک" & Trim(Form_Kh_Vosol1.t1.Text) & " - " & Trim(Form_Kh_Vosol1.DataGridView1.Rows(kh_v).Cells(2).Value.ToString)

                        If Trim(Form_Kh_Vosol1.t4.Text) <> "" Then

                            sharh = sharh & " - " & Trim(Form_Kh_Vosol1.t4.Text)

                        End If


                        tabel1 = New DataTable

                        ' Takes the rows of nagde_vagozari_bank_show for this row's id_r and id,
                        ' groups them by the five bank account codes and sums mablag_chek for each
                        ' group. It joins code_hasab on salmali, the five codes and the five other
                        ' scope columns to get code_h. Because the join is LEFT OUTER, a bank
                        ' account with no code_hasab row still gives a line, with a NULL code_h
                        ' that ToString turns into "".
                        Dim cmdBank As New SqlCommand("SELECT        nagde_vagozari_bank_show.code_g_bankr, nagde_vagozari_bank_show.code_k_bankr, nagde_vagozari_bank_show.code_m_bankr,  nagde_vagozari_bank_show.code_t_bankr, nagde_vagozari_bank_show.code_t2_bankr,SUM(nagde_vagozari_bank_show.mablag_chek) as mablag_chek, code_hasab.code_h,    code_hasab.name_m  FROM            nagde_vagozari_bank_show LEFT OUTER JOIN  code_hasab ON nagde_vagozari_bank_show.salmali = code_hasab.salmali AND  nagde_vagozari_bank_show.code_g_bankr = code_hasab.code_g And nagde_vagozari_bank_show.code_k_bankr = code_hasab.code_k And   nagde_vagozari_bank_show.code_m_bankr = code_hasab.code_m And nagde_vagozari_bank_show.code_t_bankr = code_hasab.code_t And    nagde_vagozari_bank_show.code_t2_bankr = code_hasab.code_t2  AND nagde_vagozari_bank_show.code_a = code_hasab.code_a AND nagde_vagozari_bank_show.code_sh = code_hasab.code_sh AND  nagde_vagozari_bank_show.code_b = code_hasab.code_b AND nagde_vagozari_bank_show.code_da = code_hasab.code_da AND nagde_vagozari_bank_show.code_dy = code_hasab.code_dy  where nagde_vagozari_bank_show.salmali=@salmali and nagde_vagozari_bank_show.id_r=@id_r " _
                                                                      & " and nagde_vagozari_bank_show.id=@id " _
                                                                      & "  and nagde_vagozari_bank_show.code_a=@code_a " _
                                                                      & "  and nagde_vagozari_bank_show.code_sh=@code_sh " _
                                                                      & " and nagde_vagozari_bank_show.code_b=@code_b " _
                                                                      & " and nagde_vagozari_bank_show.code_da=@code_da " _
                                                                      & " and nagde_vagozari_bank_show.code_dy=@code_dy " _
                                                                    & "  GROUP BY nagde_vagozari_bank_show.code_g_bankr, nagde_vagozari_bank_show.code_k_bankr, nagde_vagozari_bank_show.code_m_bankr,  nagde_vagozari_bank_show.code_t_bankr, nagde_vagozari_bank_show.code_t2_bankr, code_hasab.code_h, code_hasab.name_m  ", ClsFunction.setcon)
                        cmdBank.CommandType = CommandType.Text
                        ' id_r comes from cell 39 and id from cell 31, both as trimmed text. Cell
                        ' 31 is also the id used for the daryaft_daramad lookup below.
                        cmdBank.Parameters.AddWithValue("@id_r", Trim(Form_Kh_Vosol1.DataGridView1.Rows(kh_v).Cells(39).Value.ToString))
                        cmdBank.Parameters.AddWithValue("@id", Trim(Form_Kh_Vosol1.DataGridView1.Rows(kh_v).Cells(31).Value.ToString))
                        AddSalmaliParams(cmdBank)
                        Dim adpBank As New SqlDataAdapter(cmdBank)
                        adpBank.Fill(tabel1)


                        ' With no bank rows no bank line is written and r does not change.
                        If tabel1.Rows.Count > 0 Then

                            ' Writes one sanad2 line per grouped bank account. The summed
                            ' mablag_chek goes into mab_bad with mab_bas 0; code_mh, code_goroh
                            ' and code_zirgoroh are 0, and code_h_m equals code_h. Example: two
                            ' view rows of 300 and 200 under the same five bank codes give a
                            ' single line of 500.
                            For sa As Integer = 0 To tabel1.Rows.Count - 1

                                command = New SqlCommand
                                command.Connection = ClsFunction.setcon

                                ' Every sanad2 insert in this method uses this same column list.
                                ' sh_fish is always cell 2 of the grid row and sh_atf is Val of
                                ' t1, so each line can be traced back to its row and to the form's
                                ' number.
                                command.CommandText = "insert into sanad2(salmali,code_s,r,code_h,code_g,code_k,code_m,code_t,code_mh,sharh_articl,mab_bad,mab_bas,code_h_m,sh_fish,code_a,code_sh,code_b,code_da,code_dy,code_t2,code_goroh,code_zirgoroh,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_h,@code_g,@code_k,@code_m,@code_t,@code_mh,@sharh_articl,@mab_bad,@mab_bas,@code_h_m,@sh_fish,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_t2,@code_goroh,@code_zirgoroh,@sh_atf,@noe_atf)"

                                command.Parameters.AddWithValue("@salmali", set_data.id_salmali)
                                command.Parameters.AddWithValue("@code_s", code_sanad)
                                command.Parameters.AddWithValue("@r", r)
                                command.Parameters.AddWithValue("@code_h", Trim(tabel1.Rows(sa).Item("code_h").ToString))
                                ' Val turns each code into a number; an empty or NULL code gives
                                ' 0.
                                command.Parameters.AddWithValue("@code_g", Val(tabel1.Rows(sa).Item("code_g_bankr").ToString))
                                command.Parameters.AddWithValue("@code_k", Val(tabel1.Rows(sa).Item("code_k_bankr").ToString))
                                command.Parameters.AddWithValue("@code_m", Val(tabel1.Rows(sa).Item("code_m_bankr").ToString))
                                command.Parameters.AddWithValue("@code_t", Val(tabel1.Rows(sa).Item("code_t_bankr").ToString))
                                command.Parameters.AddWithValue("@code_mh", 0)
                                command.Parameters.AddWithValue("@sharh_articl", sharh)
                                ' Val reads the summed amount with "." as the decimal point
                                ' whatever the culture, so a sum such as 1500.5 keeps its
                                ' fraction.
                                command.Parameters.AddWithValue("@mab_bad", Val(tabel1.Rows(sa).Item("mablag_chek").ToString))
                                command.Parameters.AddWithValue("@mab_bas", 0)
                                command.Parameters.AddWithValue("@code_h_m", Trim(tabel1.Rows(sa).Item("code_h").ToString))
                                command.Parameters.AddWithValue("@sh_fish", Trim(Form_Kh_Vosol1.DataGridView1.Rows(kh_v).Cells(2).Value.ToString))
                                command.Parameters.AddWithValue("@code_a", set_data.code_a)
                                command.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                                command.Parameters.AddWithValue("@code_b", set_data.code_b)
                                command.Parameters.AddWithValue("@code_da", set_data.code_da)
                                command.Parameters.AddWithValue("@code_dy", set_data.code_dy)
                                command.Parameters.AddWithValue("@code_t2", Val(tabel1.Rows(sa).Item("code_t2_bankr").ToString))
                                command.Parameters.AddWithValue("@code_goroh", 0)
                                command.Parameters.AddWithValue("@code_zirgoroh", 0)
                                command.Parameters.AddWithValue("@sh_atf", Val(Form_Kh_Vosol1.t1.Text))
                                command.Parameters.AddWithValue("@noe_atf", "وصول چک")
                                command.ExecuteNonQuery()
                                ' r numbers the lines inside voucher code_sanad one after another. Every
                                ' insert into sanad2 in this method must be followed by r = r + 1,
                                ' or two lines get the same row number.
                                r = r + 1


                            Next

                        End If


                        ' TabelYes holds the daryaft_daramad rows for this grid row. Table is
                        ' filled again for each TabelYes row with the matching code_h.
                        Dim TabelYes, Table As New DataTable
                        ' The scope values are quoted in the SQL text, and the id (Val of cell 31)
                        ' is written as a bare number. The loop reads items 0 to 5 by position, so
                        ' the select list order must stay: the five codes first, then mablag_chek.
                        TabelYes = objDbfunctions.FunQry("SELECT        code_g_daramad,code_k_daramad,code_m_daramad,code_t_daramad,code_t2_daramad,mablag_chek,code_gv_daramad,code_zv_daramad  FROM  daryaft_daramad   where salmali='" & set_data.id_salmali & "' and id=" & Val(Form_Kh_Vosol1.DataGridView1.Rows(kh_v).Cells(31).Value.ToString) _
                                                         & "  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "'" _
                                                         & " and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)

                        ' When NoeMali is 4, no daryaft_daramad line is written even if rows were
                        ' found. And evaluates both conditions every time.
                        If TabelYes.Rows.Count > 0 And set_narmafzar.NoeMali <> 4 Then

                            ' Writes one line per daryaft_daramad row, with that row's mablag_chek
                            ' in mab_bas and 0 in mab_bad.
                            For y = 0 To TabelYes.Rows.Count - 1

                                command = New SqlCommand
                                command.Connection = ClsFunction.setcon

                                command.CommandText = "insert into sanad2(salmali,code_s,r,code_h,code_g,code_k,code_m,code_t,code_mh,sharh_articl,mab_bad,mab_bas,code_h_m,sh_fish,code_a,code_sh,code_b,code_da,code_dy,code_t2,code_goroh,code_zirgoroh,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_h,@code_g,@code_k,@code_m,@code_t,@code_mh,@sharh_articl,@mab_bad,@mab_bas,@code_h_m,@sh_fish,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_t2,@code_goroh,@code_zirgoroh,@sh_atf,@noe_atf)"

                                command.Parameters.AddWithValue("@salmali", set_data.id_salmali)
                                command.Parameters.AddWithValue("@code_s", code_sanad)
                                command.Parameters.AddWithValue("@r", r)

                                ' Looks up code_h in serch_hasab_vabaste by salmali and the row's
                                ' five codes only, without the other five scope columns. Only the
                                ' first returned row is used.
                                Table = objDbfunctions.FunQry("select code_h from  serch_hasab_vabaste where salmali='" & set_data.id_salmali & "' and  code_g=" & Val(TabelYes.Rows(y).Item(0).ToString) & " and code_k=" & Val(TabelYes.Rows(y).Item(1).ToString) & " and code_m=" & Val(TabelYes.Rows(y).Item(2).ToString) & " and code_t=" & Val(TabelYes.Rows(y).Item(3).ToString) & " and  code_t2=" & Val(TabelYes.Rows(y).Item(4).ToString) & "  ", ClsFunction.DataType.DataTable)
                                ' If the lookup found nothing, Rows(0) throws and the Catch writes
                                ' an empty code_h; the insert still runs.
                                Try
                                    command.Parameters.AddWithValue("@code_h", Trim(Table.Rows(0).Item(0).ToString))
                                Catch ex As Exception
                                    command.Parameters.AddWithValue("@code_h", "")
                                End Try

                                command.Parameters.AddWithValue("@code_g", Val(TabelYes.Rows(y).Item(0).ToString))
                                command.Parameters.AddWithValue("@code_k", Val(TabelYes.Rows(y).Item(1).ToString))
                                command.Parameters.AddWithValue("@code_m", Val(TabelYes.Rows(y).Item(2).ToString))
                                command.Parameters.AddWithValue("@code_t", Val(TabelYes.Rows(y).Item(3).ToString))
                                ' code_mh and code_h_m both depend on code_gv_daramad. When its
                                ' Val is 0, code_mh is 0 and code_h_m is code_h alone. Otherwise
                                ' both join the trimmed code_gv_daramad and code_zv_daramad texts;
                                ' both sides of + are strings, so + joins text. Example: code_h
                                ' "1101", code_gv_daramad "2" and code_zv_daramad "05" give
                                ' code_mh "205" and code_h_m "1101205".
                                If Val(TabelYes.Rows(y).Item("code_gv_daramad").ToString) = 0 Then
                                    command.Parameters.AddWithValue("@code_mh", 0)
                                Else
                                    command.Parameters.AddWithValue("@code_mh", Trim(TabelYes.Rows(y).Item("code_gv_daramad").ToString) + Trim(TabelYes.Rows(y).Item("code_zv_daramad").ToString))
                                End If
                                command.Parameters.AddWithValue("@sharh_articl", sharh)
                                command.Parameters.AddWithValue("@mab_bad", 0)
                                command.Parameters.AddWithValue("@mab_bas", Val(TabelYes.Rows(y).Item(5).ToString))
                                ' Table.Rows(0) throws again here when the lookup was empty, and
                                ' the Catch sets code_h_m to "", matching the empty code_h above.
                                Try
                                    If Val(TabelYes.Rows(y).Item("code_gv_daramad").ToString) = 0 Then
                                        command.Parameters.AddWithValue("@code_h_m", Trim(Table.Rows(0).Item(0).ToString))
                                    Else
                                        command.Parameters.AddWithValue("@code_h_m", Trim(Table.Rows(0).Item(0).ToString) + Trim(TabelYes.Rows(y).Item("code_gv_daramad").ToString) + Trim(TabelYes.Rows(y).Item("code_zv_daramad").ToString))
                                    End If
                                Catch ex As Exception
                                    command.Parameters.AddWithValue("@code_h_m", "")
                                End Try


                                command.Parameters.AddWithValue("@sh_fish", Trim(Form_Kh_Vosol1.DataGridView1.Rows(kh_v).Cells(2).Value.ToString))
                                command.Parameters.AddWithValue("@code_a", set_data.code_a)
                                command.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                                command.Parameters.AddWithValue("@code_b", set_data.code_b)
                                command.Parameters.AddWithValue("@code_da", set_data.code_da)
                                command.Parameters.AddWithValue("@code_dy", set_data.code_dy)
                                command.Parameters.AddWithValue("@code_t2", Val(TabelYes.Rows(y).Item(4).ToString))
                                ' Unlike the bank lines, these lines carry code_gv_daramad and
                                ' code_zv_daramad as code_goroh and code_zirgoroh, read with Val
                                ' so an empty value gives 0.
                                command.Parameters.AddWithValue("@code_goroh", Val(TabelYes.Rows(y).Item("code_gv_daramad").ToString))
                                command.Parameters.AddWithValue("@code_zirgoroh", Val(TabelYes.Rows(y).Item("code_zv_daramad").ToString))
                                command.Parameters.AddWithValue("@sh_atf", Val(Form_Kh_Vosol1.t1.Text))
                                command.Parameters.AddWithValue("@noe_atf", "وصول چک")
                                command.ExecuteNonQuery()
                                r = r + 1

                            Next

                        End If
                        ' Same NoeMali test as above. With NoeMali 4 the vosol branch writes only
                        ' the bank lines and the closing line for the cell-10 account.
                        If set_narmafzar.NoeMali <> 4 Then


                            ' Writes the cheque amount from cell 1 into mab_bad against the
                            ' account in cell 8. The codes come from cells 17 to 20, code_t2 from
                            ' 21, code_mh from 9, and code_goroh and code_zirgoroh from 22 and 23.
                            command = New SqlCommand
                            command.Connection = ClsFunction.setcon

                            command.CommandText = "insert into sanad2(salmali,code_s,r,code_h,code_g,code_k,code_m,code_t,code_mh,sharh_articl,mab_bad,mab_bas,code_h_m,sh_fish,code_a,code_sh,code_b,code_da,code_dy,code_t2,code_goroh,code_zirgoroh,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_h,@code_g,@code_k,@code_m,@code_t,@code_mh,@sharh_articl,@mab_bad,@mab_bas,@code_h_m,@sh_fish,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_t2,@code_goroh,@code_zirgoroh,@sh_atf,@noe_atf)"

                            command.Parameters.AddWithValue("@salmali", set_data.id_salmali)
                            command.Parameters.AddWithValue("@code_s", code_sanad)
                            command.Parameters.AddWithValue("@r", r)
                            command.Parameters.AddWithValue("@code_h", Trim(Form_Kh_Vosol1.DataGridView1.Rows(kh_v).Cells(8).Value.ToString))
                            command.Parameters.AddWithValue("@code_g", Val(Form_Kh_Vosol1.DataGridView1.Rows(kh_v).Cells(17).Value.ToString))
                            command.Parameters.AddWithValue("@code_k", Val(Form_Kh_Vosol1.DataGridView1.Rows(kh_v).Cells(18).Value.ToString))
                            command.Parameters.AddWithValue("@code_m", Val(Form_Kh_Vosol1.DataGridView1.Rows(kh_v).Cells(19).Value.ToString))
                            command.Parameters.AddWithValue("@code_t", Val(Form_Kh_Vosol1.DataGridView1.Rows(kh_v).Cells(20).Value.ToString))
                            command.Parameters.AddWithValue("@code_mh", Val(Form_Kh_Vosol1.DataGridView1.Rows(kh_v).Cells(9).Value.ToString))
                            command.Parameters.AddWithValue("@sharh_articl", sharh)
                            command.Parameters.AddWithValue("@mab_bad", Val(Form_Kh_Vosol1.DataGridView1.Rows(kh_v).Cells(1).Value.ToString))
                            command.Parameters.AddWithValue("@mab_bas", 0)
                            ' code_h_m is code_h followed by the cell-9 value only when cell 9
                            ' reads as a number above 0. Example: cell 8 "2101" with cell 9 "3"
                            ' gives "21013"; cell 9 "0" or empty gives "2101".
                            If Val(Form_Kh_Vosol1.DataGridView1.Rows(kh_v).Cells(9).Value.ToString) > 0 Then
                                command.Parameters.AddWithValue("@code_h_m", Trim(Trim(Form_Kh_Vosol1.DataGridView1.Rows(kh_v).Cells(8).Value.ToString) + Trim(Form_Kh_Vosol1.DataGridView1.Rows(kh_v).Cells(9).Value.ToString)))
                            Else
                                command.Parameters.AddWithValue("@code_h_m", Trim(Trim(Form_Kh_Vosol1.DataGridView1.Rows(kh_v).Cells(8).Value.ToString)))
                            End If
                            command.Parameters.AddWithValue("@sh_fish", Trim(Form_Kh_Vosol1.DataGridView1.Rows(kh_v).Cells(2).Value.ToString))
                            command.Parameters.AddWithValue("@code_a", set_data.code_a)
                            command.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                            command.Parameters.AddWithValue("@code_b", set_data.code_b)
                            command.Parameters.AddWithValue("@code_da", set_data.code_da)
                            command.Parameters.AddWithValue("@code_dy", set_data.code_dy)
                            command.Parameters.AddWithValue("@code_t2", Val(Form_Kh_Vosol1.DataGridView1.Rows(kh_v).Cells(21).Value.ToString))
                            command.Parameters.AddWithValue("@code_goroh", Val(Form_Kh_Vosol1.DataGridView1.Rows(kh_v).Cells(22).Value.ToString))
                            command.Parameters.AddWithValue("@code_zirgoroh", Val(Form_Kh_Vosol1.DataGridView1.Rows(kh_v).Cells(23).Value.ToString))
                            command.Parameters.AddWithValue("@sh_atf", Val(Form_Kh_Vosol1.t1.Text))
                            command.Parameters.AddWithValue("@noe_atf", "وصول چک")
                            command.ExecuteNonQuery()
                            r = r + 1

                        End If
                        ' This line is written for every ticked row in the vosol branch, whatever
                        ' NoeMali is. It puts the cheque amount into mab_bas against the account
                        ' in cell 10, with codes from cells 24 to 28, code_mh from 11, and
                        ' code_goroh and code_zirgoroh from 29 and 30.
                        command = New SqlCommand
                        command.Connection = ClsFunction.setcon

                        command.CommandText = "insert into sanad2(salmali,code_s,r,code_h,code_g,code_k,code_m,code_t,code_mh,sharh_articl,mab_bad,mab_bas,code_h_m,sh_fish,code_a,code_sh,code_b,code_da,code_dy,code_t2,code_goroh,code_zirgoroh,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_h,@code_g,@code_k,@code_m,@code_t,@code_mh,@sharh_articl,@mab_bad,@mab_bas,@code_h_m,@sh_fish,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_t2,@code_goroh,@code_zirgoroh,@sh_atf,@noe_atf)"

                        command.Parameters.AddWithValue("@salmali", set_data.id_salmali)
                        command.Parameters.AddWithValue("@code_s", code_sanad)
                        command.Parameters.AddWithValue("@r", r)
                        command.Parameters.AddWithValue("@code_h", Trim(Form_Kh_Vosol1.DataGridView1.Rows(kh_v).Cells(10).Value.ToString))
                        command.Parameters.AddWithValue("@code_g", Val(Form_Kh_Vosol1.DataGridView1.Rows(kh_v).Cells(24).Value.ToString))
                        command.Parameters.AddWithValue("@code_k", Val(Form_Kh_Vosol1.DataGridView1.Rows(kh_v).Cells(25).Value.ToString))
                        command.Parameters.AddWithValue("@code_m", Val(Form_Kh_Vosol1.DataGridView1.Rows(kh_v).Cells(26).Value.ToString))
                        command.Parameters.AddWithValue("@code_t", Val(Form_Kh_Vosol1.DataGridView1.Rows(kh_v).Cells(27).Value.ToString))
                        command.Parameters.AddWithValue("@code_mh", Val(Form_Kh_Vosol1.DataGridView1.Rows(kh_v).Cells(11).Value.ToString))
                        command.Parameters.AddWithValue("@sharh_articl", sharh)
                        command.Parameters.AddWithValue("@mab_bad", 0)
                        command.Parameters.AddWithValue("@mab_bas", Val(Form_Kh_Vosol1.DataGridView1.Rows(kh_v).Cells(1).Value.ToString))

                        ' Same rule as for cell 9: the cell-11 value is added to code_h only when
                        ' it reads above 0.
                        If Val(Form_Kh_Vosol1.DataGridView1.Rows(kh_v).Cells(11).Value.ToString) > 0 Then
                            command.Parameters.AddWithValue("@code_h_m", Trim(Trim(Form_Kh_Vosol1.DataGridView1.Rows(kh_v).Cells(10).Value.ToString) + Trim(Form_Kh_Vosol1.DataGridView1.Rows(kh_v).Cells(11).Value.ToString)))
                        Else

                            command.Parameters.AddWithValue("@code_h_m", Trim(Trim(Form_Kh_Vosol1.DataGridView1.Rows(kh_v).Cells(10).Value.ToString)))
                        End If

                        command.Parameters.AddWithValue("@sh_fish", Trim(Form_Kh_Vosol1.DataGridView1.Rows(kh_v).Cells(2).Value.ToString))
                        command.Parameters.AddWithValue("@code_a", set_data.code_a)
                        command.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                        command.Parameters.AddWithValue("@code_b", set_data.code_b)
                        command.Parameters.AddWithValue("@code_da", set_data.code_da)
                        command.Parameters.AddWithValue("@code_dy", set_data.code_dy)
                        command.Parameters.AddWithValue("@code_t2", Val(Form_Kh_Vosol1.DataGridView1.Rows(kh_v).Cells(28).Value.ToString))
                        command.Parameters.AddWithValue("@code_goroh", Val(Form_Kh_Vosol1.DataGridView1.Rows(kh_v).Cells(29).Value.ToString))
                        command.Parameters.AddWithValue("@code_zirgoroh", Val(Form_Kh_Vosol1.DataGridView1.Rows(kh_v).Cells(30).Value.ToString))
                        command.Parameters.AddWithValue("@sh_atf", Val(Form_Kh_Vosol1.t1.Text))
                        command.Parameters.AddWithValue("@noe_atf", "وصول چک")
                        command.ExecuteNonQuery()

                        ' Numbering example for one vosol row starting at r = 1: with one grouped
                        ' bank account, two daryaft_daramad rows and NoeMali not 4, the lines get
                        ' r 1 to 5 and the next row starts at 6. With NoeMali 4 the same row takes
                        ' r 1 and 2 only.
                        r = r + 1

                    End If

                    ' Branch for vosol False with r3 unchecked. It writes up to four lines per
                    ' row: two for the row's own accounts in cells 8 and 10, and two for preset
                    ' accounts found by name in pish_farz.
                    If Form_Kh_Vosol1.vosol = False And Form_Kh_Vosol1.r3.Checked = False Then


                        sharh = ""

                        ' Uses the same description layout as the vosol branch with a different
                        ' fixed prefix.
                        sharh = "برگشت چک" & Trim(Form_Kh_Vosol1.t1.Text) & " - " & Trim(Form_Kh_Vosol1.DataGridView1.Rows(kh_v).Cells(2).Value.ToString)

                        If Trim(Form_Kh_Vosol1.t4.Text) <> "" Then

                            sharh = sharh & " - " & Trim(Form_Kh_Vosol1.t4.Text)

                        End If

                        ' The cell-8 account line is written only when cell 17 reads above 0, so a
                        ' row with no first code there adds no line. The vosol branch has no such
                        ' test.
                        If Val(Form_Kh_Vosol1.DataGridView1.Rows(kh_v).Cells(17).Value.ToString) > 0 Then

                            ' command1 is declared inside this If block, so the same name can be
                            ' declared again in the next block.
                            Dim command1 = New SqlCommand
                            command1.Connection = ClsFunction.setcon

                            command1.CommandText = "insert into sanad2(salmali,code_s,r,code_h,code_g,code_k,code_m,code_t,code_mh,sharh_articl,mab_bad,mab_bas,code_h_m,sh_fish,code_a,code_sh,code_b,code_da,code_dy,code_t2,code_goroh,code_zirgoroh,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_h,@code_g,@code_k,@code_m,@code_t,@code_mh,@sharh_articl,@mab_bad,@mab_bas,@code_h_m,@sh_fish,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_t2,@code_goroh,@code_zirgoroh,@sh_atf,@noe_atf)"

                            command1.Parameters.AddWithValue("@salmali", set_data.id_salmali)
                            command1.Parameters.AddWithValue("@code_s", code_sanad)
                            command1.Parameters.AddWithValue("@r", r)
                            command1.Parameters.AddWithValue("@code_h", Trim(Form_Kh_Vosol1.DataGridView1.Rows(kh_v).Cells(8).Value.ToString))
                            command1.Parameters.AddWithValue("@code_g", Val(Form_Kh_Vosol1.DataGridView1.Rows(kh_v).Cells(17).Value.ToString))
                            command1.Parameters.AddWithValue("@code_k", Val(Form_Kh_Vosol1.DataGridView1.Rows(kh_v).Cells(18).Value.ToString))
                            command1.Parameters.AddWithValue("@code_m", Val(Form_Kh_Vosol1.DataGridView1.Rows(kh_v).Cells(19).Value.ToString))
                            command1.Parameters.AddWithValue("@code_t", Val(Form_Kh_Vosol1.DataGridView1.Rows(kh_v).Cells(20).Value.ToString))
                            command1.Parameters.AddWithValue("@code_mh", Val(Form_Kh_Vosol1.DataGridView1.Rows(kh_v).Cells(9).Value.ToString))
                            command1.Parameters.AddWithValue("@sharh_articl", sharh)
                            command1.Parameters.AddWithValue("@mab_bad", Val(Form_Kh_Vosol1.DataGridView1.Rows(kh_v).Cells(1).Value.ToString))
                            command1.Parameters.AddWithValue("@mab_bas", 0)
                            If Val(Form_Kh_Vosol1.DataGridView1.Rows(kh_v).Cells(9).Value.ToString) > 0 Then
                                command1.Parameters.AddWithValue("@code_h_m", Trim(Trim(Form_Kh_Vosol1.DataGridView1.Rows(kh_v).Cells(8).Value.ToString) + Trim(Form_Kh_Vosol1.DataGridView1.Rows(kh_v).Cells(9).Value.ToString)))
                            Else
                                command1.Parameters.AddWithValue("@code_h_m", Trim(Trim(Form_Kh_Vosol1.DataGridView1.Rows(kh_v).Cells(8).Value.ToString)))
                            End If
                            command1.Parameters.AddWithValue("@sh_fish", Trim(Form_Kh_Vosol1.DataGridView1.Rows(kh_v).Cells(2).Value.ToString))
                            command1.Parameters.AddWithValue("@code_a", set_data.code_a)
                            command1.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                            command1.Parameters.AddWithValue("@code_b", set_data.code_b)
                            command1.Parameters.AddWithValue("@code_da", set_data.code_da)
                            command1.Parameters.AddWithValue("@code_dy", set_data.code_dy)
                            command1.Parameters.AddWithValue("@code_t2", Val(Form_Kh_Vosol1.DataGridView1.Rows(kh_v).Cells(21).Value.ToString))
                            command1.Parameters.AddWithValue("@code_goroh", Val(Form_Kh_Vosol1.DataGridView1.Rows(kh_v).Cells(22).Value.ToString))
                            command1.Parameters.AddWithValue("@code_zirgoroh", Val(Form_Kh_Vosol1.DataGridView1.Rows(kh_v).Cells(23).Value.ToString))
                            command1.Parameters.AddWithValue("@sh_atf", Val(Form_Kh_Vosol1.t1.Text))
                            ' noe_atf holds the same literal in every line this method writes, in
                            ' all three branches.
                            command1.Parameters.AddWithValue("@noe_atf", "وصول چک")
                            command1.ExecuteNonQuery()
                            r = r + 1

                        End If

                        ' The cell-10 account line follows the same rule, keyed on cell 24. It
                        ' puts the amount in mab_bas and uses the cell-11, 28, 29 and 30 detail,
                        ' as in the vosol branch.
                        If Val(Form_Kh_Vosol1.DataGridView1.Rows(kh_v).Cells(24).Value.ToString) > 0 Then

                            Dim command1 = New SqlCommand
                            command1.Connection = ClsFunction.setcon

                            command1.CommandText = "insert into sanad2(salmali,code_s,r,code_h,code_g,code_k,code_m,code_t,code_mh,sharh_articl,mab_bad,mab_bas,code_h_m,sh_fish,code_a,code_sh,code_b,code_da,code_dy,code_t2,code_goroh,code_zirgoroh,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_h,@code_g,@code_k,@code_m,@code_t,@code_mh,@sharh_articl,@mab_bad,@mab_bas,@code_h_m,@sh_fish,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_t2,@code_goroh,@code_zirgoroh,@sh_atf,@noe_atf)"

                            command1.Parameters.AddWithValue("@salmali", set_data.id_salmali)
                            command1.Parameters.AddWithValue("@code_s", code_sanad)
                            command1.Parameters.AddWithValue("@r", r)
                            command1.Parameters.AddWithValue("@code_h", Trim(Form_Kh_Vosol1.DataGridView1.Rows(kh_v).Cells(10).Value.ToString))
                            command1.Parameters.AddWithValue("@code_g", Val(Form_Kh_Vosol1.DataGridView1.Rows(kh_v).Cells(24).Value.ToString))
                            command1.Parameters.AddWithValue("@code_k", Val(Form_Kh_Vosol1.DataGridView1.Rows(kh_v).Cells(25).Value.ToString))
                            command1.Parameters.AddWithValue("@code_m", Val(Form_Kh_Vosol1.DataGridView1.Rows(kh_v).Cells(26).Value.ToString))
                            command1.Parameters.AddWithValue("@code_t", Val(Form_Kh_Vosol1.DataGridView1.Rows(kh_v).Cells(27).Value.ToString))
                            command1.Parameters.AddWithValue("@code_mh", Val(Form_Kh_Vosol1.DataGridView1.Rows(kh_v).Cells(11).Value.ToString))
                            command1.Parameters.AddWithValue("@sharh_articl", sharh)
                            command1.Parameters.AddWithValue("@mab_bad", 0)
                            command1.Parameters.AddWithValue("@mab_bas", Val(Form_Kh_Vosol1.DataGridView1.Rows(kh_v).Cells(1).Value.ToString))
                            If Val(Form_Kh_Vosol1.DataGridView1.Rows(kh_v).Cells(11).Value.ToString) > 0 Then
                                command1.Parameters.AddWithValue("@code_h_m", Trim(Trim(Form_Kh_Vosol1.DataGridView1.Rows(kh_v).Cells(10).Value.ToString) + Trim(Form_Kh_Vosol1.DataGridView1.Rows(kh_v).Cells(11).Value.ToString)))
                            Else
                                command1.Parameters.AddWithValue("@code_h_m", Trim(Trim(Form_Kh_Vosol1.DataGridView1.Rows(kh_v).Cells(10).Value.ToString)))
                            End If
                            command1.Parameters.AddWithValue("@sh_fish", Trim(Form_Kh_Vosol1.DataGridView1.Rows(kh_v).Cells(2).Value.ToString))
                            command1.Parameters.AddWithValue("@code_a", set_data.code_a)
                            command1.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                            command1.Parameters.AddWithValue("@code_b", set_data.code_b)
                            command1.Parameters.AddWithValue("@code_da", set_data.code_da)
                            command1.Parameters.AddWithValue("@code_dy", set_data.code_dy)
                            command1.Parameters.AddWithValue("@code_t2", Val(Form_Kh_Vosol1.DataGridView1.Rows(kh_v).Cells(28).Value.ToString))
                            command1.Parameters.AddWithValue("@code_goroh", Val(Form_Kh_Vosol1.DataGridView1.Rows(kh_v).Cells(29).Value.ToString))
                            command1.Parameters.AddWithValue("@code_zirgoroh", Val(Form_Kh_Vosol1.DataGridView1.Rows(kh_v).Cells(30).Value.ToString))
                            command1.Parameters.AddWithValue("@sh_atf", Val(Form_Kh_Vosol1.t1.Text))
                            command1.Parameters.AddWithValue("@noe_atf", "وصول چک")
                            command1.ExecuteNonQuery()
                            r = r + 1
                        End If

                        ' Finds the preset account in pish_farz whose name_h equals the given
                        ' literal within the current scope. The name condition passes through
                        ' ClsFunction.toPersianSQL before being joined into the query text. Only
                        ' the first row is used, and no line is written when nothing matches.
                        Dim rech As New DataTable
                        rech = objDbfunctions.FunQry("SELECT    code_g,code_k,code_m,code_t,code_t2  from pish_farz where   salmali='" & set_data.id_salmali & "'  and " & ClsFunction.toPersianSQL("name_h=N'طرف اسناد دریافتنی نزد بانکها' ") & "      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "'" _
                             & " and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)


                        If rech.Rows.Count > 0 Then

                            command = New SqlCommand
                            command.Connection = ClsFunction.setcon

                            command.CommandText = "insert into sanad2(salmali,code_s,r,code_h,code_g,code_k,code_m,code_t,code_mh,sharh_articl,mab_bad,mab_bas,code_h_m,sh_fish,code_a,code_sh,code_b,code_da,code_dy,code_t2,code_goroh,code_zirgoroh,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_h,@code_g,@code_k,@code_m,@code_t,@code_mh,@sharh_articl,@mab_bad,@mab_bas,@code_h_m,@sh_fish,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_t2,@code_goroh,@code_zirgoroh,@sh_atf,@noe_atf)"

                            command.Parameters.AddWithValue("@salmali", set_data.id_salmali)
                            command.Parameters.AddWithValue("@code_s", code_sanad)
                            command.Parameters.AddWithValue("@r", r)
                            ' code_h is built by form_tarif_hasab.code_hasab from the five preset
                            ' codes, and the same call is made again for code_h_m.
                            command.Parameters.AddWithValue("@code_h", Trim(form_tarif_hasab.code_hasab(Val(rech.Rows(0).Item(0).ToString), Val(rech.Rows(0).Item(1).ToString), Val(rech.Rows(0).Item(2).ToString), Val(rech.Rows(0).Item(3).ToString), Val(rech.Rows(0).Item(4).ToString))))
                            command.Parameters.AddWithValue("@code_g", Val(rech.Rows(0).Item(0).ToString))
                            command.Parameters.AddWithValue("@code_k", Val(rech.Rows(0).Item(1).ToString))
                            command.Parameters.AddWithValue("@code_m", Val(rech.Rows(0).Item(2).ToString))
                            command.Parameters.AddWithValue("@code_t", Val(rech.Rows(0).Item(3).ToString))
                            ' This line puts the cheque amount in mab_bad. code_mh is taken from
                            ' cell 11 and code_goroh and code_zirgoroh from cells 29 and 30, the
                            ' same detail cells the cell-10 account line uses.
                            command.Parameters.AddWithValue("@code_mh", Val(Form_Kh_Vosol1.DataGridView1.Rows(kh_v).Cells(11).Value.ToString))
                            command.Parameters.AddWithValue("@sharh_articl", sharh)
                            command.Parameters.AddWithValue("@mab_bad", Val(Form_Kh_Vosol1.DataGridView1.Rows(kh_v).Cells(1).Value.ToString))
                            command.Parameters.AddWithValue("@mab_bas", 0)
                            ' code_h_m follows the usual rule: the built code_h, plus the cell-11
                            ' text when it reads above 0.
                            If Val(Form_Kh_Vosol1.DataGridView1.Rows(kh_v).Cells(11).Value.ToString) > 0 Then
                                command.Parameters.AddWithValue("@code_h_m", (Trim(form_tarif_hasab.code_hasab(Val(rech.Rows(0).Item(0).ToString), Val(rech.Rows(0).Item(1).ToString), Val(rech.Rows(0).Item(2).ToString), Val(rech.Rows(0).Item(3).ToString), Val(rech.Rows(0).Item(4).ToString))) + Trim(Form_Kh_Vosol1.DataGridView1.Rows(kh_v).Cells(11).Value.ToString)))
                            Else
                                command.Parameters.AddWithValue("@code_h_m", Trim(form_tarif_hasab.code_hasab(Val(rech.Rows(0).Item(0).ToString), Val(rech.Rows(0).Item(1).ToString), Val(rech.Rows(0).Item(2).ToString), Val(rech.Rows(0).Item(3).ToString), Val(rech.Rows(0).Item(4).ToString))))

                            End If

                            command.Parameters.AddWithValue("@sh_fish", Trim(Form_Kh_Vosol1.DataGridView1.Rows(kh_v).Cells(2).Value.ToString))
                            command.Parameters.AddWithValue("@code_a", set_data.code_a)
                            command.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                            command.Parameters.AddWithValue("@code_b", set_data.code_b)
                            command.Parameters.AddWithValue("@code_da", set_data.code_da)
                            command.Parameters.AddWithValue("@code_dy", set_data.code_dy)
                            command.Parameters.AddWithValue("@code_t2", Val(rech.Rows(0).Item(4).ToString))
                            ' Cells 29 and 30 are passed here as raw text, not through Val as in
                            ' the other lines, so an empty cell is sent as "".
                            command.Parameters.AddWithValue("@code_goroh", Form_Kh_Vosol1.DataGridView1.Rows(kh_v).Cells(29).Value.ToString)
                            command.Parameters.AddWithValue("@code_zirgoroh", Form_Kh_Vosol1.DataGridView1.Rows(kh_v).Cells(30).Value.ToString)
                            command.Parameters.AddWithValue("@sh_atf", Val(Form_Kh_Vosol1.t1.Text))
                            command.Parameters.AddWithValue("@noe_atf", "وصول چک")
                            command.ExecuteNonQuery()
                            r = r + 1

                        End If

                        ' Second preset account, found with a different name literal. Its line
                        ' puts the cheque amount in mab_bas, takes code_mh from cell 9, and takes
                        ' code_goroh and code_zirgoroh from cells 22 and 23, the detail cells of
                        ' the cell-8 account.
                        rech = objDbfunctions.FunQry("SELECT     code_g,code_k,code_m,code_t,code_t2  from pish_farz where   salmali='" & set_data.id_salmali & "'  and " & ClsFunction.toPersianSQL("name_h=N'اسناد دریافتنی نزد بانکها' ") & "       and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "'" _
                            & " and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)

                        If rech.Rows.Count > 0 Then

                            command = New SqlCommand
                            command.Connection = ClsFunction.setcon

                            command.CommandText = "insert into sanad2(salmali,code_s,r,code_h,code_g,code_k,code_m,code_t,code_mh,sharh_articl,mab_bad,mab_bas,code_h_m,sh_fish,code_a,code_sh,code_b,code_da,code_dy,code_t2,code_goroh,code_zirgoroh,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_h,@code_g,@code_k,@code_m,@code_t,@code_mh,@sharh_articl,@mab_bad,@mab_bas,@code_h_m,@sh_fish,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_t2,@code_goroh,@code_zirgoroh,@sh_atf,@noe_atf)"

                            command.Parameters.AddWithValue("@salmali", set_data.id_salmali)
                            command.Parameters.AddWithValue("@code_s", code_sanad)
                            command.Parameters.AddWithValue("@r", r)
                            command.Parameters.AddWithValue("@code_h", Trim(form_tarif_hasab.code_hasab(Val(rech.Rows(0).Item(0).ToString), Val(rech.Rows(0).Item(1).ToString), Val(rech.Rows(0).Item(2).ToString), Val(rech.Rows(0).Item(3).ToString), Val(rech.Rows(0).Item(4).ToString))))
                            command.Parameters.AddWithValue("@code_g", Val(rech.Rows(0).Item(0).ToString))
                            command.Parameters.AddWithValue("@code_k", Val(rech.Rows(0).Item(1).ToString))
                            command.Parameters.AddWithValue("@code_m", Val(rech.Rows(0).Item(2).ToString))
                            command.Parameters.AddWithValue("@code_t", Val(rech.Rows(0).Item(3).ToString))
                            command.Parameters.AddWithValue("@code_mh", Val(Form_Kh_Vosol1.DataGridView1.Rows(kh_v).Cells(9).Value.ToString))
                            command.Parameters.AddWithValue("@sharh_articl", sharh)
                            command.Parameters.AddWithValue("@mab_bad", 0)
                            command.Parameters.AddWithValue("@mab_bas", Val(Form_Kh_Vosol1.DataGridView1.Rows(kh_v).Cells(1).Value.ToString))

                            ' code_h_m is the built code_h, plus the cell-9 text when cell 9 reads
                            ' above 0.
                            If Val(Form_Kh_Vosol1.DataGridView1.Rows(kh_v).Cells(9).Value.ToString) > 0 Then
                                command.Parameters.AddWithValue("@code_h_m", (Trim(form_tarif_hasab.code_hasab(Val(rech.Rows(0).Item(0).ToString), Val(rech.Rows(0).Item(1).ToString), Val(rech.Rows(0).Item(2).ToString), Val(rech.Rows(0).Item(3).ToString), Val(rech.Rows(0).Item(4).ToString))) + Trim(Form_Kh_Vosol1.DataGridView1.Rows(kh_v).Cells(9).Value.ToString)))
                            Else
                                command.Parameters.AddWithValue("@code_h_m", (Trim(form_tarif_hasab.code_hasab(Val(rech.Rows(0).Item(0).ToString), Val(rech.Rows(0).Item(1).ToString), Val(rech.Rows(0).Item(2).ToString), Val(rech.Rows(0).Item(3).ToString), Val(rech.Rows(0).Item(4).ToString)))))
                            End If

                            command.Parameters.AddWithValue("@sh_fish", Trim(Form_Kh_Vosol1.DataGridView1.Rows(kh_v).Cells(2).Value.ToString))
                            command.Parameters.AddWithValue("@code_a", set_data.code_a)
                            command.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                            command.Parameters.AddWithValue("@code_b", set_data.code_b)
                            command.Parameters.AddWithValue("@code_da", set_data.code_da)
                            command.Parameters.AddWithValue("@code_dy", set_data.code_dy)
                            command.Parameters.AddWithValue("@code_t2", Val(rech.Rows(0).Item(4).ToString))
                            command.Parameters.AddWithValue("@code_goroh", Val(Form_Kh_Vosol1.DataGridView1.Rows(kh_v).Cells(22).Value.ToString))
                            command.Parameters.AddWithValue("@code_zirgoroh", Val(Form_Kh_Vosol1.DataGridView1.Rows(kh_v).Cells(23).Value.ToString))
                            command.Parameters.AddWithValue("@sh_atf", Val(Form_Kh_Vosol1.t1.Text))
                            command.Parameters.AddWithValue("@noe_atf", "وصول چک")
                            command.ExecuteNonQuery()
                            r = r + 1
                        End If

                    End If

                    ' The r3 branch writes the same four lines as the branch above: the same
                    ' accounts, amounts, sides, detail cells and noe_atf, with only the sharh
                    ' prefix different. Its test does not look at vosol.
                    If Form_Kh_Vosol1.r3.Checked = True Then
                        sharh = ""

                        sharh = "برگشت به صندوق" & Trim(Form_Kh_Vosol1.t1.Text) & " - " & Trim(Form_Kh_Vosol1.DataGridView1.Rows(kh_v).Cells(2).Value.ToString)

                        If Trim(Form_Kh_Vosol1.t4.Text) <> "" Then

                            sharh = sharh & " - " & Trim(Form_Kh_Vosol1.t4.Text)

                        End If

                        ' As before, the cell-8 account line is written only when cell 17 reads
                        ' above 0.
                        If Val(Form_Kh_Vosol1.DataGridView1.Rows(kh_v).Cells(17).Value.ToString) > 0 Then

                            command = New SqlCommand
                            command.Connection = ClsFunction.setcon

                            command.CommandText = "insert into sanad2(salmali,code_s,r,code_h,code_g,code_k,code_m,code_t,code_mh,sharh_articl,mab_bad,mab_bas,code_h_m,sh_fish,code_a,code_sh,code_b,code_da,code_dy,code_t2,code_goroh,code_zirgoroh,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_h,@code_g,@code_k,@code_m,@code_t,@code_mh,@sharh_articl,@mab_bad,@mab_bas,@code_h_m,@sh_fish,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_t2,@code_goroh,@code_zirgoroh,@sh_atf,@noe_atf)"

                            command.Parameters.AddWithValue("@salmali", set_data.id_salmali)
                            command.Parameters.AddWithValue("@code_s", code_sanad)
                            command.Parameters.AddWithValue("@r", r)
                            command.Parameters.AddWithValue("@code_h", Trim(Form_Kh_Vosol1.DataGridView1.Rows(kh_v).Cells(8).Value.ToString))
                            command.Parameters.AddWithValue("@code_g", Val(Form_Kh_Vosol1.DataGridView1.Rows(kh_v).Cells(17).Value.ToString))
                            command.Parameters.AddWithValue("@code_k", Val(Form_Kh_Vosol1.DataGridView1.Rows(kh_v).Cells(18).Value.ToString))
                            command.Parameters.AddWithValue("@code_m", Val(Form_Kh_Vosol1.DataGridView1.Rows(kh_v).Cells(19).Value.ToString))
                            command.Parameters.AddWithValue("@code_t", Val(Form_Kh_Vosol1.DataGridView1.Rows(kh_v).Cells(20).Value.ToString))
                            command.Parameters.AddWithValue("@code_mh", Val(Form_Kh_Vosol1.DataGridView1.Rows(kh_v).Cells(9).Value.ToString))
                            command.Parameters.AddWithValue("@sharh_articl", sharh)
                            command.Parameters.AddWithValue("@mab_bad", Val(Form_Kh_Vosol1.DataGridView1.Rows(kh_v).Cells(1).Value.ToString))
                            command.Parameters.AddWithValue("@mab_bas", 0)
                            If Val(Form_Kh_Vosol1.DataGridView1.Rows(kh_v).Cells(9).Value.ToString) > 0 Then
                                command.Parameters.AddWithValue("@code_h_m", Trim(Trim(Form_Kh_Vosol1.DataGridView1.Rows(kh_v).Cells(8).Value.ToString) + Trim(Form_Kh_Vosol1.DataGridView1.Rows(kh_v).Cells(9).Value.ToString)))
                            Else
                                command.Parameters.AddWithValue("@code_h_m", Trim(Trim(Form_Kh_Vosol1.DataGridView1.Rows(kh_v).Cells(8).Value.ToString)))
                            End If
                            command.Parameters.AddWithValue("@sh_fish", Trim(Form_Kh_Vosol1.DataGridView1.Rows(kh_v).Cells(2).Value.ToString))
                            command.Parameters.AddWithValue("@code_a", set_data.code_a)
                            command.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                            command.Parameters.AddWithValue("@code_b", set_data.code_b)
                            command.Parameters.AddWithValue("@code_da", set_data.code_da)
                            command.Parameters.AddWithValue("@code_dy", set_data.code_dy)
                            command.Parameters.AddWithValue("@code_t2", Val(Form_Kh_Vosol1.DataGridView1.Rows(kh_v).Cells(21).Value.ToString))
                            command.Parameters.AddWithValue("@code_goroh", Val(Form_Kh_Vosol1.DataGridView1.Rows(kh_v).Cells(22).Value.ToString))
                            command.Parameters.AddWithValue("@code_zirgoroh", Val(Form_Kh_Vosol1.DataGridView1.Rows(kh_v).Cells(23).Value.ToString))
                            command.Parameters.AddWithValue("@sh_atf", Val(Form_Kh_Vosol1.t1.Text))
                            command.Parameters.AddWithValue("@noe_atf", "وصول چک")
                            command.ExecuteNonQuery()
                            r = r + 1

                        End If

                        ' As before, the cell-10 account line is written only when cell 24 reads
                        ' above 0.
                        If Val(Form_Kh_Vosol1.DataGridView1.Rows(kh_v).Cells(24).Value.ToString) > 0 Then

                            command = New SqlCommand
                            command.Connection = ClsFunction.setcon

                            command.CommandText = "insert into sanad2(salmali,code_s,r,code_h,code_g,code_k,code_m,code_t,code_mh,sharh_articl,mab_bad,mab_bas,code_h_m,sh_fish,code_a,code_sh,code_b,code_da,code_dy,code_t2,code_goroh,code_zirgoroh,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_h,@code_g,@code_k,@code_m,@code_t,@code_mh,@sharh_articl,@mab_bad,@mab_bas,@code_h_m,@sh_fish,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_t2,@code_goroh,@code_zirgoroh,@sh_atf,@noe_atf)"

                            command.Parameters.AddWithValue("@salmali", set_data.id_salmali)
                            command.Parameters.AddWithValue("@code_s", code_sanad)
                            command.Parameters.AddWithValue("@r", r)
                            command.Parameters.AddWithValue("@code_h", Trim(Form_Kh_Vosol1.DataGridView1.Rows(kh_v).Cells(10).Value.ToString))
                            command.Parameters.AddWithValue("@code_g", Val(Form_Kh_Vosol1.DataGridView1.Rows(kh_v).Cells(24).Value.ToString))
                            command.Parameters.AddWithValue("@code_k", Val(Form_Kh_Vosol1.DataGridView1.Rows(kh_v).Cells(25).Value.ToString))
                            command.Parameters.AddWithValue("@code_m", Val(Form_Kh_Vosol1.DataGridView1.Rows(kh_v).Cells(26).Value.ToString))
                            command.Parameters.AddWithValue("@code_t", Val(Form_Kh_Vosol1.DataGridView1.Rows(kh_v).Cells(27).Value.ToString))
                            command.Parameters.AddWithValue("@code_mh", Val(Form_Kh_Vosol1.DataGridView1.Rows(kh_v).Cells(11).Value.ToString))
                            command.Parameters.AddWithValue("@sharh_articl", sharh)
                            command.Parameters.AddWithValue("@mab_bad", 0)
                            command.Parameters.AddWithValue("@mab_bas", Val(Form_Kh_Vosol1.DataGridView1.Rows(kh_v).Cells(1).Value.ToString))
                            If Val(Form_Kh_Vosol1.DataGridView1.Rows(kh_v).Cells(11).Value.ToString) > 0 Then
                                command.Parameters.AddWithValue("@code_h_m", Trim(Trim(Form_Kh_Vosol1.DataGridView1.Rows(kh_v).Cells(10).Value.ToString) + Trim(Form_Kh_Vosol1.DataGridView1.Rows(kh_v).Cells(11).Value.ToString)))
                            Else
                                command.Parameters.AddWithValue("@code_h_m", Trim(Trim(Form_Kh_Vosol1.DataGridView1.Rows(kh_v).Cells(10).Value.ToString)))
                            End If
                            command.Parameters.AddWithValue("@sh_fish", Trim(Form_Kh_Vosol1.DataGridView1.Rows(kh_v).Cells(2).Value.ToString))
                            command.Parameters.AddWithValue("@code_a", set_data.code_a)
                            command.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                            command.Parameters.AddWithValue("@code_b", set_data.code_b)
                            command.Parameters.AddWithValue("@code_da", set_data.code_da)
                            command.Parameters.AddWithValue("@code_dy", set_data.code_dy)
                            command.Parameters.AddWithValue("@code_t2", Val(Form_Kh_Vosol1.DataGridView1.Rows(kh_v).Cells(28).Value.ToString))
                            command.Parameters.AddWithValue("@code_goroh", Val(Form_Kh_Vosol1.DataGridView1.Rows(kh_v).Cells(29).Value.ToString))
                            command.Parameters.AddWithValue("@code_zirgoroh", Val(Form_Kh_Vosol1.DataGridView1.Rows(kh_v).Cells(30).Value.ToString))
                            command.Parameters.AddWithValue("@sh_atf", Val(Form_Kh_Vosol1.t1.Text))
                            command.Parameters.AddWithValue("@noe_atf", "وصول چک")
                            command.ExecuteNonQuery()
                            r = r + 1

                        End If

                        ' rech can be declared again because the earlier declaration sits inside a
                        ' different If block. The query has the same conditions as the first
                        ' preset lookup, with the name condition moved to the end.
                        Dim rech As New DataTable
                        rech = objDbfunctions.FunQry("SELECT    code_g,code_k,code_m,code_t,code_t2  from pish_farz where  salmali='" & set_data.id_salmali & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "'" _
                             & " and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and " & ClsFunction.toPersianSQL("name_h=N'طرف اسناد دریافتنی نزد بانکها' "), ClsFunction.DataType.DataTable)


                        If rech.Rows.Count > 0 Then

                            command = New SqlCommand
                            command.Connection = ClsFunction.setcon

                            command.CommandText = "insert into sanad2(salmali,code_s,r,code_h,code_g,code_k,code_m,code_t,code_mh,sharh_articl,mab_bad,mab_bas,code_h_m,sh_fish,code_a,code_sh,code_b,code_da,code_dy,code_t2,code_goroh,code_zirgoroh,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_h,@code_g,@code_k,@code_m,@code_t,@code_mh,@sharh_articl,@mab_bad,@mab_bas,@code_h_m,@sh_fish,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_t2,@code_goroh,@code_zirgoroh,@sh_atf,@noe_atf)"

                            command.Parameters.AddWithValue("@salmali", set_data.id_salmali)
                            command.Parameters.AddWithValue("@code_s", code_sanad)
                            command.Parameters.AddWithValue("@r", r)
                            command.Parameters.AddWithValue("@code_h", Trim(form_tarif_hasab.code_hasab(Val(rech.Rows(0).Item(0).ToString), Val(rech.Rows(0).Item(1).ToString), Val(rech.Rows(0).Item(2).ToString), Val(rech.Rows(0).Item(3).ToString), Val(rech.Rows(0).Item(4).ToString))))
                            command.Parameters.AddWithValue("@code_g", Val(rech.Rows(0).Item(0).ToString))
                            command.Parameters.AddWithValue("@code_k", Val(rech.Rows(0).Item(1).ToString))
                            command.Parameters.AddWithValue("@code_m", Val(rech.Rows(0).Item(2).ToString))
                            command.Parameters.AddWithValue("@code_t", Val(rech.Rows(0).Item(3).ToString))
                            command.Parameters.AddWithValue("@code_mh", Val(Form_Kh_Vosol1.DataGridView1.Rows(kh_v).Cells(11).Value.ToString))
                            command.Parameters.AddWithValue("@sharh_articl", sharh)
                            command.Parameters.AddWithValue("@mab_bad", Val(Form_Kh_Vosol1.DataGridView1.Rows(kh_v).Cells(1).Value.ToString))
                            command.Parameters.AddWithValue("@mab_bas", 0)
                            If Val(Form_Kh_Vosol1.DataGridView1.Rows(kh_v).Cells(11).Value.ToString) > 0 Then
                                command.Parameters.AddWithValue("@code_h_m", (Trim(form_tarif_hasab.code_hasab(Val(rech.Rows(0).Item(0).ToString), Val(rech.Rows(0).Item(1).ToString), Val(rech.Rows(0).Item(2).ToString), Val(rech.Rows(0).Item(3).ToString), Val(rech.Rows(0).Item(4).ToString))) + Trim(Form_Kh_Vosol1.DataGridView1.Rows(kh_v).Cells(11).Value.ToString)))
                            Else
                                command.Parameters.AddWithValue("@code_h_m", Trim(form_tarif_hasab.code_hasab(Val(rech.Rows(0).Item(0).ToString), Val(rech.Rows(0).Item(1).ToString), Val(rech.Rows(0).Item(2).ToString), Val(rech.Rows(0).Item(3).ToString), Val(rech.Rows(0).Item(4).ToString))))

                            End If

                            command.Parameters.AddWithValue("@sh_fish", Trim(Form_Kh_Vosol1.DataGridView1.Rows(kh_v).Cells(2).Value.ToString))
                            command.Parameters.AddWithValue("@code_a", set_data.code_a)
                            command.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                            command.Parameters.AddWithValue("@code_b", set_data.code_b)
                            command.Parameters.AddWithValue("@code_da", set_data.code_da)
                            command.Parameters.AddWithValue("@code_dy", set_data.code_dy)
                            command.Parameters.AddWithValue("@code_t2", Val(rech.Rows(0).Item(4).ToString))
                            ' As in the other branch, cells 29 and 30 go in as raw text rather
                            ' than through Val.
                            command.Parameters.AddWithValue("@code_goroh", Form_Kh_Vosol1.DataGridView1.Rows(kh_v).Cells(29).Value.ToString)
                            command.Parameters.AddWithValue("@code_zirgoroh", Form_Kh_Vosol1.DataGridView1.Rows(kh_v).Cells(30).Value.ToString)
                            command.Parameters.AddWithValue("@sh_atf", Val(Form_Kh_Vosol1.t1.Text))
                            command.Parameters.AddWithValue("@noe_atf", "وصول چک")
                            command.ExecuteNonQuery()
                            r = r + 1

                        End If

                        ' Second preset lookup for the r3 branch, using the same name literal as
                        ' the second lookup in the previous branch.
                        rech = objDbfunctions.FunQry("SELECT     code_g,code_k,code_m,code_t,code_t2  from pish_farz where   salmali='" & set_data.id_salmali & "'  and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "'" _
                             & " and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and  " & ClsFunction.toPersianSQL("name_h=N'اسناد دریافتنی نزد بانکها' "), ClsFunction.DataType.DataTable)

                        If rech.Rows.Count > 0 Then

                            command = New SqlCommand
                            command.Connection = ClsFunction.setcon

                            command.CommandText = "insert into sanad2(salmali,code_s,r,code_h,code_g,code_k,code_m,code_t,code_mh,sharh_articl,mab_bad,mab_bas,code_h_m,sh_fish,code_a,code_sh,code_b,code_da,code_dy,code_t2,code_goroh,code_zirgoroh,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_h,@code_g,@code_k,@code_m,@code_t,@code_mh,@sharh_articl,@mab_bad,@mab_bas,@code_h_m,@sh_fish,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_t2,@code_goroh,@code_zirgoroh,@sh_atf,@noe_atf)"

                            command.Parameters.AddWithValue("@salmali", set_data.id_salmali)
                            command.Parameters.AddWithValue("@code_s", code_sanad)
                            command.Parameters.AddWithValue("@r", r)
                            command.Parameters.AddWithValue("@code_h", Trim(form_tarif_hasab.code_hasab(Val(rech.Rows(0).Item(0).ToString), Val(rech.Rows(0).Item(1).ToString), Val(rech.Rows(0).Item(2).ToString), Val(rech.Rows(0).Item(3).ToString), Val(rech.Rows(0).Item(4).ToString))))
                            command.Parameters.AddWithValue("@code_g", Val(rech.Rows(0).Item(0).ToString))
                            command.Parameters.AddWithValue("@code_k", Val(rech.Rows(0).Item(1).ToString))
                            command.Parameters.AddWithValue("@code_m", Val(rech.Rows(0).Item(2).ToString))
                            command.Parameters.AddWithValue("@code_t", Val(rech.Rows(0).Item(3).ToString))
                            command.Parameters.AddWithValue("@code_mh", Val(Form_Kh_Vosol1.DataGridView1.Rows(kh_v).Cells(9).Value.ToString))
                            command.Parameters.AddWithValue("@sharh_articl", sharh)
                            command.Parameters.AddWithValue("@mab_bad", 0)
                            command.Parameters.AddWithValue("@mab_bas", Val(Form_Kh_Vosol1.DataGridView1.Rows(kh_v).Cells(1).Value.ToString))

                            If Val(Form_Kh_Vosol1.DataGridView1.Rows(kh_v).Cells(9).Value.ToString) > 0 Then
                                command.Parameters.AddWithValue("@code_h_m", (Trim(form_tarif_hasab.code_hasab(Val(rech.Rows(0).Item(0).ToString), Val(rech.Rows(0).Item(1).ToString), Val(rech.Rows(0).Item(2).ToString), Val(rech.Rows(0).Item(3).ToString), Val(rech.Rows(0).Item(4).ToString))) + Trim(Form_Kh_Vosol1.DataGridView1.Rows(kh_v).Cells(9).Value.ToString)))
                            Else
                                command.Parameters.AddWithValue("@code_h_m", (Trim(form_tarif_hasab.code_hasab(Val(rech.Rows(0).Item(0).ToString), Val(rech.Rows(0).Item(1).ToString), Val(rech.Rows(0).Item(2).ToString), Val(rech.Rows(0).Item(3).ToString), Val(rech.Rows(0).Item(4).ToString)))))
                            End If

                            command.Parameters.AddWithValue("@sh_fish", Trim(Form_Kh_Vosol1.DataGridView1.Rows(kh_v).Cells(2).Value.ToString))
                            command.Parameters.AddWithValue("@code_a", set_data.code_a)
                            command.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                            command.Parameters.AddWithValue("@code_b", set_data.code_b)
                            command.Parameters.AddWithValue("@code_da", set_data.code_da)
                            command.Parameters.AddWithValue("@code_dy", set_data.code_dy)
                            command.Parameters.AddWithValue("@code_t2", Val(rech.Rows(0).Item(4).ToString))
                            command.Parameters.AddWithValue("@code_goroh", Val(Form_Kh_Vosol1.DataGridView1.Rows(kh_v).Cells(22).Value.ToString))
                            command.Parameters.AddWithValue("@code_zirgoroh", Val(Form_Kh_Vosol1.DataGridView1.Rows(kh_v).Cells(23).Value.ToString))
                            command.Parameters.AddWithValue("@sh_atf", Val(Form_Kh_Vosol1.t1.Text))
                            command.Parameters.AddWithValue("@noe_atf", "وصول چک")
                            command.ExecuteNonQuery()
                            r = r + 1
                        End If

                    End If

                End If
            End If
        Next kh_v

        ' After the loop, the voucher number is stored on the vosol_bargashti1 row whose code
        ' equals the trimmed t1 within the scope. This also runs when no row was ticked; the
        ' voucher then gets no new lines.
        command = New SqlCommand
        command.Connection = ClsFunction.setcon

        command.CommandText = " update vosol_bargashti1 set code_s=@code_s where code=@code and salmali=@salmali and code_a=@code_a  and code_sh=@code_sh" _
                              & " and code_b=@code_b and code_da=@code_da and code_dy=@code_dy  "
        command.CommandType = CommandType.Text
        command.Parameters.AddWithValue("@code_s", code_sanad)
        command.Parameters.AddWithValue("@code", Trim(Form_Kh_Vosol1.t1.Text))
        AddSalmaliParams(command)
        command.ExecuteNonQuery()

        ' Shows the voucher number on the form; the Integer is converted to text when assigned.
        Form_Kh_Vosol1.t3.Text = code_sanad

        ' c1 is moved to its second item before db_show refreshes the form.
        Form_Kh_Vosol1.c1.SelectedIndex = 1
        Form_Kh_Vosol1.db_show()


        set_ds = Nothing

        ' imp starts False and is set only here, so a True result means no early exit was taken.
        imp = True
        Return imp
    End Function

    Private Sub AddSalmaliParams(ByVal cmd As SqlCommand)
        cmd.Parameters.AddWithValue("@salmali", set_data.id_salmali.ToString)
        cmd.Parameters.AddWithValue("@code_a", set_data.code_a.ToString)
        cmd.Parameters.AddWithValue("@code_sh", set_data.code_sh.ToString)
        cmd.Parameters.AddWithValue("@code_b", set_data.code_b.ToString)
        cmd.Parameters.AddWithValue("@code_da", set_data.code_da.ToString)
        cmd.Parameters.AddWithValue("@code_dy", set_data.code_dy.ToString)
    End Sub



End Class
