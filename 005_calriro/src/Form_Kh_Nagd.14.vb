' Posts or reverses eligible rows of DataGridView1 against the document number in t1 when
' CheckBox2 is toggled, then refreshes the total in t7 and the row count in t8. entakhabkoli
' drives the loop: with CheckBox2 checked it calls sabt_kol for unticked rows that pass
' chek_in_sandog, and with it cleared it calls delete_koli for ticked rows that pass chek_in_bank.
' sabt_kol inserts a nagde_vagozari_daryafty2 row, updates the matching daryaft2 row and, if none
' exist yet, adds nagde_vagozari_bank rows; delete_koli removes those rows and restores daryaft2
' from the grid. The tick in cell 8 and the id_r in cell 45 are the state linking both paths, and
' every query filters on, and every insert stores, the five set_data codes.
Option Compare Text

Imports System.Data.SqlClient

Partial Public Class Form_Kh_Nagd
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Posts grid row i: records it in nagde_vagozari_daryafty2, sets its daryaft2 status from
    ''' r1/r2, then writes bank rows and bank codes keyed by a fresh id_r.
    ''' </summary>
    Private Sub sabt_kol(ByVal i As Integer)
        ' The tick is set before any database work so the row shows as posted; the Catch below
        ' clears it again if the insert or status update fails.
        DataGridView1.Rows(i).Cells(8).Value = True


        Dim cmd As New SqlCommand
        cmd.Connection = ClsFunction.setcon()
        cmd.CommandText = "insert into nagde_vagozari_daryafty2(salmali,code,id_chek,code_g_bad, code_k_bad, code_m_bad, code_t_bad, code_t2_bad, code_gv_bad, code_zv_bad, code_g_bas, code_k_bas, code_m_bas, code_t_bas,  code_t2_bas, code_gv_bas, code_zv_bas,vaziatgabi,vaziat_farsi,id_r ,  code_a, code_sh, code_b, code_da, code_dy) values(@salmali,@code,@id_chek,@code_g_bad, @code_k_bad, @code_m_bad, @code_t_bad, @code_t2_bad, @code_gv_bad, @code_zv_bad, @code_g_bas, @code_k_bas, @code_m_bas, @code_t_bas,  @code_t2_bas, @code_gv_bas, @code_zv_bas,@vaziatgabi,@vaziat_farsi,@id_r ,  @code_a, @code_sh, @code_b, @code_da, @code_dy)"
        cmd.Parameters.AddWithValue("@salmali", set_data.id_salmali)
        cmd.Parameters.AddWithValue("@code", t1.Text)
        ' CDec throws on a blank or non-numeric cell, whereas the later queries use Val, which
        ' turns a blank into 0; cell 27 holds the daryaft2 id used throughout this method.
        cmd.Parameters.AddWithValue("@id_chek", CDec(DataGridView1.Rows(i).Cells(27).Value.ToString))
        ' Cells 13 to 19 feed the seven _bad codes in order; cells 20 to 26 below feed the
        ' matching _bas codes.
        cmd.Parameters.AddWithValue("@code_g_bad", CDec(DataGridView1.Rows(i).Cells(13).Value.ToString))
        cmd.Parameters.AddWithValue("@code_k_bad", CDec(DataGridView1.Rows(i).Cells(14).Value.ToString))
        cmd.Parameters.AddWithValue("@code_m_bad", CDec(DataGridView1.Rows(i).Cells(15).Value.ToString))
        cmd.Parameters.AddWithValue("@code_t_bad", CDec(DataGridView1.Rows(i).Cells(16).Value.ToString))
        cmd.Parameters.AddWithValue("@code_t2_bad", CDec(DataGridView1.Rows(i).Cells(17).Value.ToString))
        cmd.Parameters.AddWithValue("@code_gv_bad", CDec(DataGridView1.Rows(i).Cells(18).Value.ToString))
        cmd.Parameters.AddWithValue("@code_zv_bad", CDec(DataGridView1.Rows(i).Cells(19).Value.ToString))

        cmd.Parameters.AddWithValue("@code_g_bas", CDec(DataGridView1.Rows(i).Cells(20).Value.ToString))
        cmd.Parameters.AddWithValue("@code_k_bas", CDec(DataGridView1.Rows(i).Cells(21).Value.ToString))
        cmd.Parameters.AddWithValue("@code_m_bas", CDec(DataGridView1.Rows(i).Cells(22).Value.ToString))
        cmd.Parameters.AddWithValue("@code_t_bas", CDec(DataGridView1.Rows(i).Cells(23).Value.ToString))
        cmd.Parameters.AddWithValue("@code_t2_bas", CDec(DataGridView1.Rows(i).Cells(24).Value.ToString))
        cmd.Parameters.AddWithValue("@code_gv_bas", CDec(DataGridView1.Rows(i).Cells(25).Value.ToString))
        cmd.Parameters.AddWithValue("@code_zv_bas", CDec(DataGridView1.Rows(i).Cells(26).Value.ToString))

        cmd.Parameters.AddWithValue("@vaziatgabi", Trim(DataGridView1.Rows(i).Cells(43).Value.ToString))
        cmd.Parameters.AddWithValue("@vaziat_farsi", Trim(DataGridView1.Rows(i).Cells(44).Value.ToString))

        ' The id_r from max_id_r is kept in the field and in cell 45, so the bank inserts below
        ' and a later delete_koli can find every row this posting creates.
        id_r = max_id_r()
        cmd.Parameters.AddWithValue("@id_r", id_r)
        DataGridView1.Rows(i).Cells(45).Value = id_r


        cmd.Parameters.AddWithValue("@code_a", set_data.code_a)
        cmd.Parameters.AddWithValue("@code_sh", set_data.code_sh)
        cmd.Parameters.AddWithValue("@code_b", set_data.code_b)
        cmd.Parameters.AddWithValue("@code_da", set_data.code_da)
        cmd.Parameters.AddWithValue("@code_dy", set_data.code_dy)
        ' Only the insert and the status update are guarded here; a failure exits before any bank
        ' rows are written.
        Try
            cmd.ExecuteNonQuery()

            ' Whichever of r1 or r2 is checked decides the status written with IdNagde set to the
            ' new id_r; if neither is checked the daryaft2 row keeps its old status.
            If r1.Checked = True Then
                objDbfunctions.FunQry("update daryaft2 set vaziat='nageshode',vaziat_farsi=N'نقد شده',IdNagde='" & Trim(DataGridView1.Rows(i).Cells(45).Value.ToString) & "'   where id='" & CDec(DataGridView1.Rows(i).Cells(27).Value.ToString) & "' and  salmali='" & set_data.id_salmali & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'    and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
            End If

            If r2.Checked = True Then
                objDbfunctions.FunQry("update daryaft2 set vaziat='nazdebank',vaziat_farsi=N'نزد بانک',IdNagde='" & Trim(DataGridView1.Rows(i).Cells(45).Value.ToString) & "'  where id='" & CDec(DataGridView1.Rows(i).Cells(27).Value.ToString) & "' and  salmali='" & set_data.id_salmali & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'    and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
            End If

        Catch ex As Exception
            ' Undoes the tick from the start so the grid matches the database after a failed
            ' insert.
            DataGridView1.Rows(i).Cells(8).Value = False
            Pmsgbox.ShowMessage(1, ex.Message, "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End Try


        Dim dt2 As New DataTable
        Dim dt22 As New DataTable

        ' Looks for bank rows already tied to this id_r, document and id with noe_form 1, so
        ' reposting cannot duplicate them.
        dt2 = objDbfunctions.FunQry("select code_g_bankr from nagde_vagozari_bank where id_r='" & Val(DataGridView1.Rows(i).Cells(45).Value.ToString) & "' and code='" & Val(t1.Text) & "' and id='" & Val(DataGridView1.Rows(i).Cells(27).Value.ToString) & "' and noe_form='1'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dt2.Rows.Count < 1 Then

            ' Each daryaft_daramad row for this id becomes one nagde_vagozari_bank row; this
            ' lookup is not filtered by fiscal year.
            dt22 = objDbfunctions.FunQry("SELECT        code_g_daramad, code_k_daramad, code_m_daramad, code_t_daramad, code_t2_daramad,code_gv_daramad,code_zv_daramad   FROM  daryaft_daramad where  id='" & Val(DataGridView1.Rows(i).Cells(27).Value.ToString) & "'   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)


            ' With no daryaft_daramad rows nothing is inserted, yet the daryaft2 bank-code update
            ' below still runs.
            If dt22.Rows.Count > 0 Then
                For j As Integer = 0 To dt22.Rows.Count - 1
                    Dim cmd2 As New SqlCommand
                    cmd2.Connection = ClsFunction.setcon()
                    cmd2.CommandText = "insert into nagde_vagozari_bank ( salmali, code, id, code_g_daramad, code_k_daramad, code_m_daramad, code_t_daramad, code_t2_daramad, code_g_bankr, code_k_bankr, code_m_bankr,  code_t_bankr, code_t2_bankr, noe_form,id_r,code_gv_daramad,code_zv_daramad ,  code_a, code_sh, code_b, code_da, code_dy ) values( @salmali, @code, @id, @code_g_daramad, @code_k_daramad, @code_m_daramad, @code_t_daramad, @code_t2_daramad, @code_g_bankr, @code_k_bankr, @code_m_bankr,  @code_t_bankr, @code_t2_bankr, @noe_form, @id_r,@code_gv_daramad,@code_zv_daramad  ,  @code_a, @code_sh, @code_b, @code_da, @code_dy)"
                    cmd2.Parameters.AddWithValue("@salmali", set_data.id_salmali)
                    ' Val makes a blank t1 into 0 here, while the first insert passes t1.Text
                    ' unchanged.
                    cmd2.Parameters.AddWithValue("@code", Val(t1.Text))
                    cmd2.Parameters.AddWithValue("@id", CDec(DataGridView1.Rows(i).Cells(27).Value.ToString))
                    cmd2.Parameters.AddWithValue("@code_g_daramad", Val(dt22.Rows(j)("code_g_daramad").ToString))
                    cmd2.Parameters.AddWithValue("@code_k_daramad", Val(dt22.Rows(j)("code_k_daramad").ToString))
                    cmd2.Parameters.AddWithValue("@code_m_daramad", Val(dt22.Rows(j)("code_m_daramad").ToString))
                    cmd2.Parameters.AddWithValue("@code_t_daramad", Val(dt22.Rows(j)("code_t_daramad").ToString))
                    cmd2.Parameters.AddWithValue("@code_t2_daramad", Val(dt22.Rows(j)("code_t2_daramad").ToString))
                    ' Cells 37 to 41 hold the bank codes; every row inserted in this loop gets the
                    ' same five values from row i.
                    cmd2.Parameters.AddWithValue("@code_g_bankr", CDec(DataGridView1.Rows(i).Cells(37).Value.ToString))
                    cmd2.Parameters.AddWithValue("@code_k_bankr", CDec(DataGridView1.Rows(i).Cells(38).Value.ToString))
                    cmd2.Parameters.AddWithValue("@code_m_bankr", CDec(DataGridView1.Rows(i).Cells(39).Value.ToString))
                    cmd2.Parameters.AddWithValue("@code_t_bankr", CDec(DataGridView1.Rows(i).Cells(40).Value.ToString))
                    cmd2.Parameters.AddWithValue("@code_t2_bankr", CDec(DataGridView1.Rows(i).Cells(41).Value.ToString))
                    ' noe_form 1 is the value the duplicate check above and delete_koli both
                    ' filter on.
                    cmd2.Parameters.AddWithValue("@noe_form", 1)
                    ' Sharing id_r with the insert above lets delete_koli remove both sets of rows
                    ' with one key.
                    cmd2.Parameters.AddWithValue("@id_r", id_r)
                    cmd2.Parameters.AddWithValue("@code_gv_daramad", Val(dt22.Rows(j)("code_gv_daramad").ToString))
                    cmd2.Parameters.AddWithValue("@code_zv_daramad", Val(dt22.Rows(j)("code_zv_daramad").ToString))
                    cmd2.Parameters.AddWithValue("@code_a", set_data.code_a)
                    cmd2.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                    cmd2.Parameters.AddWithValue("@code_b", set_data.code_b)
                    cmd2.Parameters.AddWithValue("@code_da", set_data.code_da)
                    cmd2.Parameters.AddWithValue("@code_dy", set_data.code_dy)
                    cmd2.ExecuteNonQuery()

                Next


            End If
            Try




                ' Copies the five bank codes from cells 37 to 41 onto the daryaft2 row.
                objDbfunctions.FunQry("update daryaft2 set code_g_bank='" & CDec(DataGridView1.Rows(i).Cells(37).Value.ToString) & "', code_k_bank='" & CDec(DataGridView1.Rows(i).Cells(38).Value.ToString) & "',code_m_bank='" & CDec(DataGridView1.Rows(i).Cells(39).Value.ToString) & "',code_t_bank='" & CDec(DataGridView1.Rows(i).Cells(40).Value.ToString) & "' , code_t2_bank='" & CDec(DataGridView1.Rows(i).Cells(41).Value.ToString) & "' where id='" & CDec(DataGridView1.Rows(i).Cells(27).Value.ToString) & "' and  salmali='" & set_data.id_salmali & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'    and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)

                ' Cell 42 is set to 1 only after the bank-code update succeeds.
                DataGridView1.Rows(i).Cells(42).Value = 1

            Catch ex As Exception
                Pmsgbox.ShowMessage(1, ex.Message, "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            End Try

        End If


    End Sub

    ''' <summary>
    ''' Reverses sabt_kol for row i: removes its nagde_vagozari_daryafty2 and bank rows and restores
    ''' daryaft2 status from cells 43 and 44.
    ''' </summary>
    Private Sub delete_koli(ByVal i As Integer)

        DataGridView1.Rows(i).Cells(8).Value = False
        ' Both deletes match on the id_r in cell 45, so they must run before that cell is cleared
        ' at the end.
        objDbfunctions.FunQry(" delete from   nagde_vagozari_daryafty2 where code=" & Val(t1.Text) & " and salmali='" & set_data.id_salmali & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and id_chek='" & CDec(DataGridView1.Rows(i).Cells(27).Value.ToString) & "' and id_r='" & CDec(DataGridView1.Rows(i).Cells(45).Value.ToString) & "'   ", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry("delete  from nagde_vagozari_bank where id_r='" & Val(DataGridView1.Rows(i).Cells(45).Value.ToString) & "' and code=" & Val(t1.Text) & " and id='" & Val(DataGridView1.Rows(i).Cells(27).Value.ToString) & "' and noe_form='1'  and id_r='" & CDec(DataGridView1.Rows(i).Cells(45).Value.ToString) & "'    and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        ' Replace doubles single quotes so grid text stays inside the SQL literal, e.g. a'b is
        ' sent as 'a''b'; IdNagde is reset to what max_id_r_d returns for this row.
        objDbfunctions.FunQry("update daryaft2 set vaziat='" & Replace(Trim(DataGridView1.Rows(i).Cells(43).Value.ToString), "'", "''") & "',vaziat_farsi=N'" & Replace(Trim(DataGridView1.Rows(i).Cells(44).Value.ToString), "'", "''") & "',IdNagde='" & max_id_r_d(i, "") & "' where id='" & CDec(DataGridView1.Rows(i).Cells(27).Value.ToString) & "' and  salmali='" & set_data.id_salmali & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'    and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        ' Zero marks the row as having no posting id, matching the cleared tick in cell 8.
        DataGridView1.Rows(i).Cells(45).Value = 0
    End Sub

    ''' <summary>
    ''' Select-all handler: posts or reverses every qualifying row depending on CheckBox2, then
    ''' refreshes the totals and calls set_sabt.
    ''' </summary>
    Private Sub entakhabkoli()

        ' An empty grid skips both loops and the totals refresh.
        If DataGridView1.Rows.Count < 1 Then Exit Sub
        If CheckBox2.Checked = True Then

            For i As Integer = 0 To DataGridView1.Rows.Count - 1
                Dim tik_shode As Boolean = False
                ' A cell 8 value that cannot convert to Boolean, such as DBNull, is treated as
                ' unticked.
                Try
                    tik_shode = DataGridView1.Rows(i).Cells(8).Value
                Catch ex As Exception

                End Try
                ' chek_in_sandog with mode 3 and the row's status decides eligibility, and the
                ' tick test stops a row already posted from being inserted twice.
                If chek_in_sandog(i, 3, Trim(DataGridView1.Rows(i).Cells(43).Value.ToString)) = True Then
                    If tik_shode <> True Then sabt_kol(i)
                End If

            Next

        End If


        If CheckBox2.Checked = False Then


            For i As Integer = 0 To DataGridView1.Rows.Count - 1

                Dim tik_shode As Boolean = False
                Try
                    tik_shode = DataGridView1.Rows(i).Cells(8).Value
                Catch ex As Exception

                End Try
                ' Only ticked rows that pass chek_in_bank with mode 3 are reversed; unticked rows
                ' are left alone.
                If chek_in_bank(i, 3) = True Then
                    If tik_shode = True Then delete_koli(i)
                End If

            Next
        End If

        Try
            ' A SUM without GROUP BY returns one row even when nothing matches; its NULL becomes
            ' an empty string and Val turns that into 0, so t7 shows 0 rather than going blank.
            dt = objDbfunctions.FunQry(" SELECT  sum(mablag_chek)  FROM        nagde_vagozari_daryafty_show where code='" & Val(t1.Text) & "' and salmali='" & set_data.id_salmali & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   ", ClsFunction.DataType.DataTable)
            If dt.Rows.Count > 0 Then
                t7.Clear()
                t7.Text = Val(dt.Rows.Item(0).Item(0).ToString)
            Else
                t7.Clear()
            End If

            ' Fetches every matching amount only to count the rows, so t8 shows how many rows are
            ' posted under this document; with none it is cleared.
            dt = objDbfunctions.FunQry(" SELECT  (mablag_chek)  FROM        nagde_vagozari_daryafty_show where code='" & Val(t1.Text) & "' and salmali='" & set_data.id_salmali & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   ", ClsFunction.DataType.DataTable)
            If dt.Rows.Count > 0 Then
                t8.Clear()
                t8.Text = dt.Rows.Count
            Else
                t8.Clear()
            End If

        Catch ex As Exception

        End Try

        ' Runs after the totals whether or not the queries above failed, since their errors are
        ' swallowed.
        set_sabt()
    End Sub

    ''' <summary>
    ''' MouseUp fires after the click has changed Checked, so entakhabkoli sees the new state.
    ''' </summary>
    Private Sub CheckBox2_MouseUp(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox2.MouseUp

        entakhabkoli()

    End Sub

    ''' <summary>
    ''' Escape does not toggle the box; it reruns entakhabkoli for the box's current state.
    ''' </summary>
    Private Sub CheckBox2_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CheckBox2.KeyUp
        If e.KeyCode = Keys.Escape Then
            entakhabkoli()
        End If
    End Sub

    ''' <summary>
    ''' Empty handler, so TMah accepts any key.
    ''' </summary>
    Private Sub TMah_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TMah.KeyPress
    End Sub


    Private Sub TSal_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TSal.KeyPress
        ' Replacing the key with Chr(0) discards it, so only digits and backspace reach TSal.
        If Not (IsNumeric(e.KeyChar) Or e.KeyChar = vbBack) Then
            e.KeyChar = Chr(0)
        End If
        ' TSal.Text is the text before this key, so a 0 is refused only as the first character:
        ' typing 0 into an empty box is dropped, while 1 then 0 gives 10.
        If Trim(TSal.Text) = "" And e.KeyChar = "0" And e.KeyChar <> vbBack Then
            e.KeyChar = Chr(0)
        End If
    End Sub
End Class
