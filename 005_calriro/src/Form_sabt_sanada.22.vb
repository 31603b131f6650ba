' Turns the selected rows of a statement (SoratAglam2 rows with Entekhab='1' under the code in
' Form_sorataglam2.TextBox1) into voucher lines in sanad2. The lines go under a sanad1 header that
' is either inserted here or read from the voucher picked in DataGridView2. Line numbers run
' upward from RSanad: debit lines first, then credit lines, then up to two lines built from the
' form's totals, and each cost-center row in sanad2markazhazine takes the r of the line just
' written. Every query is filtered by set_data's salmali and code_a, code_sh, code_b, code_da,
' code_dy columns. FillByCodeS runs any query that needs the statement code bound to @code_s.
' Option Compare Text makes the date comparisons below compare text.
Option Compare Text

Partial Public Class Form_sabt_sanada
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Saves the selected rows of the statement in Form_sorataglam2 as voucher lines. It either
    ''' creates a new voucher (sabt_new) or appends to the voucher chosen in DataGridView2. Returns
    ''' True only when every step reaches the end; the date rejections and any exception reaching
    ''' the outer handler (which shows its message) return False. Each statement runs on its own
    ''' with no shared transaction, so rows written before a failure stay in the database.
    ''' </summary>
    Public Function sabt_Form_Sorataglam() As Boolean
        Dim h, h_hy, h_sathy As DataTable
        Dim command As SqlClient.SqlCommand
        ' One adapter serves several SELECTs in turn. The @code_s parameter added in the append
        ' branch stays on its SelectCommand, so each later query in that branch can use it without
        ' adding it again.
        Dim adapter As New SqlClient.SqlDataAdapter()
        ' Each Fill adds a result table named by the second argument ("sanad2", "sanad1", "sanad",
        ' "sanad11"), and later steps read it back under that name.
        Dim data As New DataSet()
        Dim i, i_sathy As Integer
        ' IdSanad becomes the voucher number (code_s in sanad1 and sanad2), and RSanad becomes the
        ' next line number. Both stay 0 until one of the two branches below sets them.
        Dim IdSanad, RSanad As Integer
        Try
            adapter.SelectCommand = New SqlClient.SqlCommand()
            adapter.SelectCommand.Connection = ClsFunction.setcon()

            IdSanad = 0
            RSanad = 0
            Dim dt_baste As New DataTable
            ' dt_baste has a row when samat has SabtDateMSoratriz='1' for this company scope. A
            ' row lets an existing voucher accept a form date that differs from the voucher date.
            dt_baste = objDbfunctions.FunQry(" select SabtDateMSoratriz from samat " & _
                                             " where SabtDateMSoratriz='1' and  code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", _
                                             ClsFunction.DataType.DataTable)
            ' Append path: reads the highest line number and the header date and number of the
            ' voucher chosen in DataGridView2.
            If Not sabt_new Then
                ' The voucher number comes from the first cell of the grid's current row. If the
                ' grid has no current row, CurrentRow is Nothing, the access throws, and the outer
                ' handler shows the error.
                adapter.SelectCommand.Parameters.AddWithValue("@code_s", Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString))
                adapter.SelectCommand.CommandText = "SELECT max(r) FROM  sanad  where  code_s=@code_s    and salmali='" & set_data.id_salmali & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'"
                adapter.SelectCommand.CommandType = CommandType.Text
                adapter.Fill(data, "sanad2")

                adapter.SelectCommand.CommandText = "SELECT date_s,code_s FROM  sanad1  where  code_s=@code_s     and salmali='" & set_data.id_salmali & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'"
                adapter.SelectCommand.CommandType = CommandType.Text
                ' If no sanad1 header matches, reading Rows(0) below throws, and the outer handler
                ' reports it before anything is written.
                adapter.Fill(data, "sanad1")
                ' Dates are compared as trimmed text, and Option Compare Text is in force. A
                ' difference stops the save unless the samat setting read into dt_baste is on.
                If Trim(data.Tables("sanad1").Rows(0).Item(0)) <> Trim(Form_sorataglam2.date_sanad.Trim) And dt_baste.Rows.Count = 0 Then
                    Pmsgbox.ShowMessage(1, "تاریخ  فرم با تاریخ سند برابر نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    ' Leaves before any insert, so the database is unchanged and the function
                    ' returns its default False.
                    Exit Function
                End If
                ' The appended lines reuse the existing voucher number from the header row.
                IdSanad = Val(data.Tables("sanad1").Rows(0).Item(1).ToString)
                RSanad = Val(data.Tables("sanad2").Rows(0).Item(0).ToString) + 1
            End If

            If sabt_new Then
                ' Reads the latest header date in this scope. The new voucher date is checked
                ' against it just below.
                adapter.SelectCommand.CommandText = "SELECT max(date_s)  FROM  sanad1  where  salmali='" & set_data.id_salmali.ToString & "'  and salmali='" & set_data.id_salmali & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' "
                adapter.SelectCommand.CommandType = CommandType.Text
                adapter.Fill(data, "sanad")

                ' Both sides are strings, so "<" is a text comparison. It follows date order only
                ' when both dates use the same fixed-width layout, e.g. "1402/05/09" <
                ' "1402/05/10". With no headers, max is NULL and becomes "". No date sorts before
                ' "", so the check passes. The check runs only while
                ' Form_sanad_ha1a.TestControlDate is True.
                If Form_sorataglam2.date_sanad.Trim < data.Tables("sanad").Rows(0).Item(0).ToString And Form_sanad_ha1a.TestControlDate = True Then
                    Pmsgbox.ShowMessage(1, "!تاریخ مورد نظر از اسناد قبلی کوچکتر می باشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Exit Function
                End If


                ' The next voucher number is the scope's highest code_s plus one. The aggregate
                ' returns one row even on an empty table, and its NULL gives Val = 0, so the first
                ' voucher gets number 1.
                adapter.SelectCommand.CommandText = "SELECT max(code_s) FROM  sanad1  where salmali='" & set_data.id_salmali.ToString & "'  and salmali='" & set_data.id_salmali & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' "
                adapter.SelectCommand.CommandType = CommandType.Text
                adapter.Fill(data, "sanad11")
                If data.Tables("sanad11").Rows.Count > 0 Then
                    IdSanad = Val(data.Tables("sanad11").Rows(0).Item(0).ToString) + 1
                Else
                    IdSanad = 1
                End If

                command = New SqlClient.SqlCommand()
                command.Connection = ClsFunction.setcon()
                ' The new header takes its date from the form and its description from TextBox3.
                ' taraz is written as True, sabt_g as False, and sabt_m as the current SabtSanadN.
                command.CommandText = "insert into sanad1(salmali,code_s,date_s,sharh,taraz,sabt_m,sabt_g,code_a,code_sh,code_b,code_da,code_dy)values(@salmali,@code_s,@date_s,@sharh,@taraz,@sabt_m,@sabt_g,@code_a,@code_sh,@code_b,@code_da,@code_dy)"
                command.Parameters.AddWithValue("@salmali", set_data.id_salmali.ToString)
                command.Parameters.AddWithValue("@code_s", IdSanad)
                command.Parameters.AddWithValue("@date_s", Form_sorataglam2.date_sanad.Trim)
                command.Parameters.AddWithValue("@sharh", CType(Form_sorataglam2.TextBox3, Windows.Forms.TextBox).Text.Trim)
                command.Parameters.AddWithValue("@taraz", True)
                command.Parameters.AddWithValue("@sabt_m", SabtSanadN)
                command.Parameters.AddWithValue("@sabt_g", False)
                command.Parameters.AddWithValue("@code_a", set_data.code_a)
                command.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                command.Parameters.AddWithValue("@code_b", set_data.code_b)
                command.Parameters.AddWithValue("@code_da", set_data.code_da)
                command.Parameters.AddWithValue("@code_dy", set_data.code_dy)
                Try
                    ' A failed header insert ends the save before any line is written under
                    ' IdSanad.
                    command.ExecuteNonQuery()

                    ' Right after the insert, the header's Atf column is set to the same number as
                    ' its code_s.
                    objDbfunctions.FunQry("update sanad1 set Atf='" & IdSanad & "'  where code_s='" & IdSanad & "' and salmali='" & set_data.id_salmali & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ", ClsFunction.DataType.DataTable)

                Catch ex As Exception
                    ' Rethrowing sends the error to the outer handler, which shows the message.
                    ' The header may already exist at that point.
                    Throw
                End Try

                ' A new voucher's lines are numbered from 1.
                RSanad = 1
            End If

            h = New DataTable
            h_sathy = New DataTable
            h_hy = New DataTable
            ' The samat flag SabtSortAglam chooses the debit layout. When it is set, each selected
            ' statement row becomes its own debit line and keeps its r. Otherwise rows with the
            ' same account and cost-center codes are merged into one line with summed amounts and
            ' r = 0.
            h_hy = objDbfunctions.FunQry(" select * from samat where SabtSortAglam='1' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
            If h_hy.Rows.Count > 0 Then
                ' Ungrouped mode: the amount is mab_bad*tadad unrounded, and it is rounded once
                ' when written. Columns are later read by name, so their order here differs from
                ' the grouped query without effect.
                h = FillByCodeS("select code_h,code_g,code_k,code_m,code_t,code_t2,(mab_bad*tadad) as mab_bad,(sharh_articl) as sharh_articl,(tadad) as tadad,code_m1,code_m2,code_m3,code_goroh,code_zirgoroh,r from SoratAglam2 where  Entekhab='1' and   code_s=@code_s and salmali='" & set_data.id_salmali & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", Trim(Form_sorataglam2.TextBox1.Text))
            Else
                ' Grouped mode rounds each product before summing. Two rows of 2.4 × 1 give 2 + 2
                ' = 4, where the unrounded sum 4.8 would round to 5. r is fixed at 0 to mark the
                ' row as merged for the cost-center step.
                h = FillByCodeS("select code_h,code_g,code_k,code_m,code_t,code_t2,sum(round(mab_bad*tadad,0)) as mab_bad,min(sharh_articl) as sharh_articl,sum(tadad) as tadad,code_goroh,code_zirgoroh,code_m1,code_m2,code_m3,0 as r from SoratAglam2 where    Entekhab='1' and  code_s=@code_s and salmali='" & set_data.id_salmali & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' group by  code_h,code_g,code_k,code_m,code_t,code_t2,code_goroh,code_zirgoroh,code_m1,code_m2,code_m3 ", Trim(Form_sorataglam2.TextBox1.Text))

            End If
            Dim h_name As New DataTable
            ' The samat flag CopyNameHesab makes line descriptions use account or sub-group names
            ' instead of the form's description.
            h_name = objDbfunctions.FunQry(" select CopyNameHesab from samat where CopyNameHesab='1' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
            Dim copy_name_hesab As Boolean = False
            If h_name.Rows.Count > 0 Then
                copy_name_hesab = True
            End If
            ' Debit loop. One sanad2 line per row of h, plus its cost-center rows, all under
            ' IdSanad.
            For i = 0 To h.Rows.Count - 1

                Dim code_h, Name_hm, Name_h_v As String
                code_h = ""
                Name_hm = ""
                Name_h_v = ""
                Try

                    ' A failed lookup ends the save, and the line is not inserted.
                    code_h = objDbfunctions.FunQry("select code_h  from code_hasab  where  code_g='" & Val(h.Rows(i)("code_g").ToString) & "' and code_k='" & Val(h.Rows(i)("code_k").ToString) & "' and code_m='" & Val(h.Rows(i)("code_m").ToString) & "' and code_t='" & Val(h.Rows(i)("code_t").ToString) & "' and code_t2='" & Val(h.Rows(i)("code_t2").ToString) & "' and  salmali='" & set_data.id_salmali & "' and  code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   ", ClsFunction.DataType.[string]).ToString.Trim
                    ' The account name is kept for the description choice further down, and a
                    ' cost-center name can replace it.
                    Name_hm = objDbfunctions.FunQry("select name_m  from code_hasab  where  code_g='" & Val(h.Rows(i)("code_g").ToString) & "' and code_k='" & Val(h.Rows(i)("code_k").ToString) & "' and code_m='" & Val(h.Rows(i)("code_m").ToString) & "' and code_t='" & Val(h.Rows(i)("code_t").ToString) & "' and code_t2='" & Val(h.Rows(i)("code_t2").ToString) & "' and  salmali='" & set_data.id_salmali & "' and  code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   ", ClsFunction.DataType.[string]).ToString.Trim

                    ' A positive group code means the line carries a cost center. code_mh then
                    ' gets its code_boje, and the description name comes from zirgroh_vabaste
                    ' instead of the account.
                    If Val(h.Rows(i)("code_goroh").ToString) > 0 Then

                        Name_h_v = objDbfunctions.FunQry("select code_boje  from zirgroh_vabaste  where  code_groh='" & Val(h.Rows(i)("code_goroh").ToString) & "' and code_m='" & Val(h.Rows(i)("code_zirgoroh").ToString) & "' and code_m1='" & Val(h.Rows(i)("code_m1").ToString) & "' and code_m2='" & Val(h.Rows(i)("code_m2").ToString) & "' and code_m3='" & Val(h.Rows(i)("code_m3").ToString) & "' and  salmali='" & set_data.id_salmali & "' and  code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   ", ClsFunction.DataType.[string]).ToString.Trim
                        Name_hm = objDbfunctions.FunQry("select name_m  from zirgroh_vabaste  where  code_groh='" & Val(h.Rows(i)("code_goroh").ToString) & "' and code_m='" & Val(h.Rows(i)("code_zirgoroh").ToString) & "' and code_m1='" & Val(h.Rows(i)("code_m1").ToString) & "' and code_m2='" & Val(h.Rows(i)("code_m2").ToString) & "' and code_m3='" & Val(h.Rows(i)("code_m3").ToString) & "' and  salmali='" & set_data.id_salmali & "' and  code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   ", ClsFunction.DataType.[string]).ToString.Trim
                    End If
                Catch ex As Exception
                    Throw
                End Try

                command = New SqlClient.SqlCommand()
                command.Connection = ClsFunction.setcon()
                command.CommandText = "insert into sanad2(salmali,code_s,r,code_h,code_g,code_k,code_m,code_t,code_mh,sharh_articl,mab_bad,mab_bas,code_h_m,sh_fish,code_a,code_sh,code_b,code_da,code_dy,code_t2,code_goroh,code_zirgoroh,sh_atf,noe_atf,code_m1,code_m2,code_m3)values(@salmali,@code_s,@r,@code_h,@code_g,@code_k,@code_m,@code_t,@code_mh,@sharh_articl,@mab_bad,@mab_bas,@code_h_m,@sh_fish,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_t2,@code_goroh,@code_zirgoroh,@sh_atf,@noe_atf,@code_m1,@code_m2,@code_m3)"
                command.Parameters.AddWithValue("@salmali", set_data.id_salmali.ToString)
                command.Parameters.AddWithValue("@code_s", IdSanad)
                command.Parameters.AddWithValue("@r", RSanad)
                command.Parameters.AddWithValue("@code_h", code_h)
                command.Parameters.AddWithValue("@code_g", Val(h.Rows(i)("code_g").ToString.Trim))
                command.Parameters.AddWithValue("@code_k", Val(h.Rows(i)("code_k").ToString.Trim))
                command.Parameters.AddWithValue("@code_m", Val(h.Rows(i)("code_m").ToString.Trim))
                command.Parameters.AddWithValue("@code_t", Val(h.Rows(i)("code_t").ToString.Trim))
                ' Name_h_v stays "" for lines without a group code, so code_mh is written as an
                ' empty string for them.
                command.Parameters.AddWithValue("@code_mh", Name_h_v)
                ' CheckBoxX2 checked keeps the statement's own row text (the smallest text of the
                ' group in grouped mode). Otherwise the line uses the form description, or the
                ' name found above when CopyNameHesab is on.
                If Form_sorataglam2.CheckBoxX2.Checked = True Then
                    command.Parameters.AddWithValue("@sharh_articl", Trim(h.Rows(i)("sharh_articl").ToString.Trim))
                Else
                    If copy_name_hesab = False Then
                        command.Parameters.AddWithValue("@sharh_articl", CType(Form_sorataglam2.TextBox3, Windows.Forms.TextBox).Text.Trim)
                    Else
                        command.Parameters.AddWithValue("@sharh_articl", Name_hm)
                    End If
                End If
                ' Val returns a Double, and Math.Round without a mode rounds halves to even. 2.5
                ' becomes 2 and 3.5 becomes 4.
                command.Parameters.AddWithValue("@mab_bad", Math.Round(Val(h.Rows(i)("mab_bad").ToString.Trim)))
                command.Parameters.AddWithValue("@mab_bas", 0)
                ' The two codes are joined as text. "1101" and "25" give "110125". With no cost
                ' center, this is just code_h.
                command.Parameters.AddWithValue("@code_h_m", code_h & Name_h_v)
                command.Parameters.AddWithValue("@sh_fish", "0")
                command.Parameters.AddWithValue("@code_a", set_data.code_a)
                command.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                command.Parameters.AddWithValue("@code_b", set_data.code_b)
                command.Parameters.AddWithValue("@code_da", set_data.code_da)
                command.Parameters.AddWithValue("@code_dy", set_data.code_dy)
                command.Parameters.AddWithValue("@code_t2", Val(h.Rows(i)("code_t2").ToString.Trim))
                command.Parameters.AddWithValue("@code_goroh", Val(h.Rows(i)("code_goroh").ToString.Trim))
                command.Parameters.AddWithValue("@code_zirgoroh", Val(h.Rows(i)("code_zirgoroh").ToString.Trim))
                ' sh_atf links the line back to the statement number, and noe_atf marks the source
                ' with a fixed label.
                command.Parameters.AddWithValue("@sh_atf", CType(Form_sorataglam2.TextBox1, Windows.Forms.TextBox).Text.Trim)
                command.Parameters.AddWithValue("@noe_atf", "صورت اقلام")
                command.Parameters.AddWithValue("@code_m1", Val(h.Rows(i)("code_m1").ToString.Trim))
                command.Parameters.AddWithValue("@code_m2", Val(h.Rows(i)("code_m2").ToString.Trim))
                command.Parameters.AddWithValue("@code_m3", Val(h.Rows(i)("code_m3").ToString.Trim))
                Try
                    command.ExecuteNonQuery()
                Catch ex As Exception
                    Throw
                End Try

                'درج انتقال مراکز هزینه به اسناد
                If (Val(h.Rows(i)("code_g").ToString) = 8 And set_narmafzar.NoeMali = 1 Or Val(h.Rows(i)("code_g").ToString) = 7 And set_narmafzar.NoeMali = 3) And Val(h.Rows(i)("code_goroh").ToString) > 0 Then
                    ' r = 0 marks a merged row. Its cost-center amounts are summed per cost center
                    ' across every selected statement row with the same account and group codes. A
                    ' row with its own r reads only the cost-center rows of that statement line.
                    If Val(h.Rows(i)("r").ToString) = 0 Then
                        ' h_hy is reused here. Its earlier contents, the setting lookup, are no
                        ' longer needed after the debit layout was chosen.
                        h_hy = FillByCodeS("select code_goroh, code_zirgoroh, code_m1, code_m2, code_m3, sum(mab) as mab  FROM            sanad2markazhazines   where mab<>0 and   code_s=@code_s and  r in(select r from  SoratAglam2 where     Entekhab='1' and code_s=@code_s and code_g='" & Val(h.Rows(i)("code_g").ToString) & "' and code_k='" & Val(h.Rows(i)("code_k").ToString) & "' and code_m='" & Val(h.Rows(i)("code_m").ToString) & "' and code_t='" & Val(h.Rows(i)("code_t").ToString) & "' and code_t2='" & Val(h.Rows(i)("code_t2").ToString) & "' and code_goroh='" & Val(h.Rows(i)("code_goroh").ToString) & "' and code_zirgoroh='" & Val(h.Rows(i)("code_zirgoroh").ToString) & "' and code_m1='" & Val(h.Rows(i)("code_m1").ToString) & "' and code_m2='" & Val(h.Rows(i)("code_m2").ToString) & "' and code_m3='" & Val(h.Rows(i)("code_m3").ToString) & "' and  salmali='" & set_data.id_salmali & "' and  code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "')  and  salmali='" & set_data.id_salmali & "' and  code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' group by code_goroh, code_zirgoroh, code_m1, code_m2, code_m3 ", Trim(Form_sorataglam2.TextBox1.Text))

                    Else
                        h_hy = FillByCodeS("select code_goroh, code_zirgoroh, code_m1, code_m2, code_m3, mab  FROM            sanad2markazhazines   where  mab<>0 and  code_s=@code_s and  r='" & Val(h.Rows(i)("r").ToString) & "'  and  salmali='" & set_data.id_salmali & "' and  code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   ", Trim(Form_sorataglam2.TextBox1.Text))

                    End If
                    If h_hy.Rows.Count > 0 Then
                        For i_hy As Integer = 0 To h_hy.Rows.Count - 1

                            ' Each cost-center row is copied under the same IdSanad and RSanad as
                            ' the debit line just inserted. That shared r ties them together. The
                            ' amount is rounded the same way as the line amount.
                            objDbfunctions.FunQry("insert into sanad2markazhazine select " & Trim(set_data.id_salmali) & " as  salmali,  " & IdSanad & " as  code_s, '" & Val(RSanad) & "' as r, '" & set_data.code_a & "' as code_a,'" & set_data.code_sh & "' as  code_sh, '" & set_data.code_b & "' as  code_b, '" & set_data.code_da & "' as code_da, '" & set_data.code_dy & "' as code_dy, '" & Val(h_hy.Rows(i_hy)("code_goroh").ToString.Trim) & "' as code_goroh, '" & Val(h_hy.Rows(i_hy)("code_zirgoroh").ToString.Trim) & "' as code_zirgoroh, '" & Math.Round(Val(h_hy.Rows(i_hy)("mab").ToString.Trim)) & "' as  mab, '" & Val(h_hy.Rows(i_hy)("code_m1").ToString.Trim) & "' as code_m1, '" & Val(h_hy.Rows(i_hy)("code_m2").ToString.Trim) & "' as code_m2,'" & Val(h_hy.Rows(i_hy)("code_m3").ToString.Trim) & "'  as  code_m3 ", ClsFunction.DataType.DataTable)
                        Next

                    End If
                End If
                ' Advances once for each debit line written above.
                RSanad += 1

            Next
            ' Credit lines come from the payment-side columns (the ...P account codes and gv, zv,
            ' mv1 to mv3). Their mab_pardakht values are rounded per row and summed. The alias
            ' mab_bad is only a column name, and the value is written to mab_bas.
            h_sathy = FillByCodeS("select code_hp,code_gP,code_kP,code_mP,code_tP,code_t2P,sum(round(mab_pardakht,0)) as mab_bad,min(sharh_articl) as sharh_articl,sum(tadad) as tadad,gv,zv,mv1,mv2,mv3 from SoratAglam2 where    Entekhab='1' and  code_s=@code_s and salmali='" & set_data.id_salmali & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' group by  code_hp,code_gp,code_kp,code_mp,code_tp,code_t2p,gv,zv,mv1,mv2,mv3 ", Trim(Form_sorataglam2.TextBox1.Text))
            ' Credit numbering continues from where the debit loop left RSanad. With three debit
            ' lines on a new voucher, the first credit line is r = 4.
            For i_sathy = 0 To h_sathy.Rows.Count - 1

                Dim code_h, Name_h_mazad As String
                code_h = ""
                Name_h_mazad = ""
                Try

                    ' Failures in this lookup are swallowed, so Name_h_mazad stays "" and the line
                    ' is still written.
                    Name_h_mazad = objDbfunctions.FunQry("select name_hv  from        serch_hasab_vabaste  where  code_g='" & Val(h_sathy.Rows(i_sathy)("code_gp").ToString) & "' and code_k='" & Val(h_sathy.Rows(i_sathy)("code_kp").ToString) & "' and code_m='" & Val(h_sathy.Rows(i_sathy)("code_mp").ToString) & "' and code_t='" & Val(h_sathy.Rows(i_sathy)("code_tp").ToString) & "' and code_t2='" & Val(h_sathy.Rows(i_sathy)("code_t2p").ToString) & "' and  salmali='" & set_data.id_salmali & "' and  code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and code_groh='" & Val(h_sathy.Rows(i_sathy)("gv").ToString) & "'  and code_zirgroh='" & Val(h_sathy.Rows(i_sathy)("zv").ToString) & "'  and code_m1='" & Val(h_sathy.Rows(i_sathy)("mv1").ToString) & "'   and code_m2='" & Val(h_sathy.Rows(i_sathy)("mv2").ToString) & "'  and code_m3='" & Val(h_sathy.Rows(i_sathy)("mv3").ToString) & "'   ", ClsFunction.DataType.[string]).ToString.Trim
                Catch ex As Exception

                End Try
                ' code_hp becomes code_mh. It stays "0" when gv is not positive or when the lookup
                ' below throws.
                Dim code_hp As String = "0"
                Try
                    If Val(h_sathy.Rows(i_sathy)("gv").ToString) > 0 Then
                        ' For code_gp = 8 under NoeMali = 1, the cost-center code comes from
                        ' zirgroh_vabaste. Otherwise gv and zv are joined as numbers, so gv "3"
                        ' and zv "12" give "312".
                        If Val(h_sathy.Rows(i_sathy)("code_gp").ToString) = 8 And set_narmafzar.NoeMali = 1 Then
                            code_hp = objDbfunctions.FunQry("select code_boje  from        zirgroh_vabaste  where    salmali='" & set_data.id_salmali & "' and  code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and code_groh='" & Val(h_sathy.Rows(i_sathy)("gv").ToString) & "'  and code_m='" & Val(h_sathy.Rows(i_sathy)("zv").ToString) & "'  and code_m1='" & Val(h_sathy.Rows(i_sathy)("mv1").ToString) & "'   and code_m2='" & Val(h_sathy.Rows(i_sathy)("mv2").ToString) & "'  and code_m3='" & Val(h_sathy.Rows(i_sathy)("mv3").ToString) & "'   ", ClsFunction.DataType.[string]).ToString.Trim

                        Else
                            code_hp = Val(h_sathy.Rows(i_sathy)("gv").ToString).ToString & Val(h_sathy.Rows(i_sathy)("zv").ToString).ToString
                        End If

                    End If
                Catch ex As Exception
                End Try

                Try

                    ' Unlike the debit loop, a failed account lookup here is swallowed and the
                    ' line is written with code_h "".
                    code_h = objDbfunctions.FunQry("select code_h  from code_hasab  where  code_g='" & Val(h_sathy.Rows(i_sathy)("code_gp").ToString) & "' and code_k='" & Val(h_sathy.Rows(i_sathy)("code_kp").ToString) & "' and code_m='" & Val(h_sathy.Rows(i_sathy)("code_mp").ToString) & "' and code_t='" & Val(h_sathy.Rows(i_sathy)("code_tp").ToString) & "' and code_t2='" & Val(h_sathy.Rows(i_sathy)("code_t2p").ToString) & "' and  salmali='" & set_data.id_salmali & "' and  code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   ", ClsFunction.DataType.[string]).ToString.Trim
                Catch ex As Exception
                End Try

                command = New SqlClient.SqlCommand()
                command.Connection = ClsFunction.setcon()
                command.CommandText = "insert into sanad2(salmali,code_s,r,code_h,code_g,code_k,code_m,code_t,code_mh,sharh_articl,mab_bad,mab_bas,code_h_m,sh_fish,code_a,code_sh,code_b,code_da,code_dy,code_t2,code_goroh,code_zirgoroh,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_h,@code_g,@code_k,@code_m,@code_t,@code_mh,@sharh_articl,@mab_bad,@mab_bas,@code_h_m,@sh_fish,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_t2,@code_goroh,@code_zirgoroh,@sh_atf,@noe_atf)"
                command.Parameters.AddWithValue("@salmali", set_data.id_salmali.ToString)
                command.Parameters.AddWithValue("@code_s", IdSanad)
                command.Parameters.AddWithValue("@r", RSanad)
                command.Parameters.AddWithValue("@code_h", code_h)
                command.Parameters.AddWithValue("@code_g", Val(h_sathy.Rows(i_sathy)("code_gp").ToString.Trim))
                command.Parameters.AddWithValue("@code_k", Val(h_sathy.Rows(i_sathy)("code_kp").ToString.Trim))
                command.Parameters.AddWithValue("@code_m", Val(h_sathy.Rows(i_sathy)("code_mp").ToString.Trim))
                command.Parameters.AddWithValue("@code_t", Val(h_sathy.Rows(i_sathy)("code_tp").ToString.Trim))
                command.Parameters.AddWithValue("@code_mh", code_hp)
                If copy_name_hesab = False Then
                    command.Parameters.AddWithValue("@sharh_articl", CType(Form_sorataglam2.TextBox3, Windows.Forms.TextBox).Text.Trim)
                Else
                    command.Parameters.AddWithValue("@sharh_articl", Name_h_mazad)
                End If

                command.Parameters.AddWithValue("@mab_bad", 0)
                command.Parameters.AddWithValue("@mab_bas", Math.Round(Val(h_sathy.Rows(i_sathy)("mab_bad").ToString.Trim)))
                ' code_h_m is the statement's own code_hp column, not the code_h looked up above.
                command.Parameters.AddWithValue("@code_h_m", h_sathy.Rows(i_sathy)("code_hp").ToString.Trim)
                command.Parameters.AddWithValue("@sh_fish", "0")
                command.Parameters.AddWithValue("@code_a", set_data.code_a)
                command.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                command.Parameters.AddWithValue("@code_b", set_data.code_b)
                command.Parameters.AddWithValue("@code_da", set_data.code_da)
                command.Parameters.AddWithValue("@code_dy", set_data.code_dy)
                command.Parameters.AddWithValue("@code_t2", Val(h_sathy.Rows(i_sathy)("code_t2p").ToString.Trim))
                command.Parameters.AddWithValue("@code_goroh", Val(h_sathy.Rows(i_sathy)("gv").ToString))
                command.Parameters.AddWithValue("@code_zirgoroh", Val(h_sathy.Rows(i_sathy)("zv").ToString))
                command.Parameters.AddWithValue("@sh_atf", CType(Form_sorataglam2.TextBox1, Windows.Forms.TextBox).Text.Trim)
                command.Parameters.AddWithValue("@noe_atf", "صورت اقلام")
                command.Parameters.AddWithValue("@code_m1", Val(h_sathy.Rows(i_sathy)("mv1").ToString))
                command.Parameters.AddWithValue("@code_m2", Val(h_sathy.Rows(i_sathy)("mv2").ToString))
                command.Parameters.AddWithValue("@code_m3", Val(h_sathy.Rows(i_sathy)("mv3").ToString))
                Try
                    ' The cost-center insert is in the same Try, so it runs only after this line
                    ' is inserted. A failure in either one is rethrown to the outer handler.
                    command.ExecuteNonQuery()
                    'درج انتقال مراکز هزینه به اسناد
                    If Val(h_sathy.Rows(i_sathy)("code_gp").ToString) = 8 And set_narmafzar.NoeMali = 1 And Val(h_sathy.Rows(i_sathy)("gv").ToString) > 0 Then
                        ' The credit side's cost-center amount is stored as a negative number. A
                        ' line of 1500 gives mab "-1500", under the same r as the credit line.
                        ' This happens only for code_gp = 8 with NoeMali = 1 and gv > 0.
                        objDbfunctions.FunQry("insert into sanad2markazhazine select " & Trim(set_data.id_salmali) & " as  salmali,  " & IdSanad & " as  code_s, '" & Val(RSanad) & "' as r, '" & set_data.code_a & "' as code_a,'" & set_data.code_sh & "' as  code_sh, '" & set_data.code_b & "' as  code_b, '" & set_data.code_da & "' as code_da, '" & set_data.code_dy & "' as code_dy, '" & Val(h_sathy.Rows(i_sathy)("gv").ToString.Trim) & "' as code_goroh, '" & Val(h_sathy.Rows(i_sathy)("zv").ToString.Trim) & "' as code_zirgoroh, '" & (-1 * Math.Round(Val(h_sathy.Rows(i_sathy)("mab_bad").ToString.Trim))).ToString & "' as  mab, '" & Val(h_sathy.Rows(i_sathy)("mv1").ToString.Trim) & "' as code_m1, '" & Val(h_sathy.Rows(i_sathy)("mv2").ToString.Trim) & "' as code_m2,'" & Val(h_sathy.Rows(i_sathy)("mv3").ToString.Trim) & "'  as  code_m3 ", ClsFunction.DataType.DataTable)
                    End If


                Catch ex As Exception
                    Throw
                End Try
                RSanad += 1
            Next
            ' The last credit line number is saved before the optional extra lines. This value is
            ' what Form_sorataglam2.RSanad receives, while SoratAglam1 gets the final RSanad.
            Dim RSanadLast As Integer = RSanad - 1
            Dim x As Integer = 0
            Dim h_hy_masarefajaneby As DataTable
            ' The total field has its commas removed before Val. "1,250" becomes 1250. A zero or
            ' empty field skips this extra debit line.
            If Val(Replace(Form_sorataglam2.TextboxX_fensaro3.Text, ",", "")) > 0 Then
                ' The account for this line comes from pish_farz row r = 31. If no such row has
                ' code_g > 0, no line is written.
                h_hy_masarefajaneby = objDbfunctions.FunQry("select * from pish_farz  where code_g>0 and  r=31 and salmali=" & Trim(set_data.id_salmali) & " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ", ClsFunction.DataType.DataTable)
                Dim s_masarefajaneby As Double = 0
                ' The amount is the sum of grid column 12 over rows whose column 1 is checked, not
                ' the text in the total field. That field only decides whether the line is
                ' considered.
                For x = 0 To Form_sorataglam2.DataGridView1.Rows.Count - 1
                    If (Form_sorataglam2.DataGridView1.Rows(x).Cells(1).Value = True) Then
                        s_masarefajaneby += Val(Form_sorataglam2.DataGridView1.Rows(x).Cells(12).Value.ToString)
                    End If
                Next
                If h_hy_masarefajaneby.Rows.Count > 0 And s_masarefajaneby > 0 Then

                    Dim code_h As String = ""
                    Try

                        ' The account name is stored in the code_h variable and used only as the
                        ' line description when CopyNameHesab is on. The code written is
                        ' pish_farz's own code_h.
                        code_h = objDbfunctions.FunQry("select name_m  from code_hasab  where  code_g='" & Val(h_hy_masarefajaneby.Rows(0)("code_g").ToString) & "' and code_k='" & Val(h_hy_masarefajaneby.Rows(0)("code_k").ToString) & "' and code_m='" & Val(h_hy_masarefajaneby.Rows(0)("code_m").ToString) & "' and code_t='" & Val(h_hy_masarefajaneby.Rows(0)("code_t").ToString) & "' and code_t2='" & Val(h_hy_masarefajaneby.Rows(0)("code_t2").ToString) & "' and  salmali='" & set_data.id_salmali & "' and  code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   ", ClsFunction.DataType.[string]).ToString.Trim
                    Catch ex As Exception
                    End Try

                    command = New SqlClient.SqlCommand()
                    command.Connection = ClsFunction.setcon()
                    command.CommandText = "insert into sanad2(salmali,code_s,r,code_h,code_g,code_k,code_m,code_t,code_mh,sharh_articl,mab_bad,mab_bas,code_h_m,sh_fish,code_a,code_sh,code_b,code_da,code_dy,code_t2,code_goroh,code_zirgoroh,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_h,@code_g,@code_k,@code_m,@code_t,@code_mh,@sharh_articl,@mab_bad,@mab_bas,@code_h_m,@sh_fish,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_t2,@code_goroh,@code_zirgoroh,@sh_atf,@noe_atf)"
                    command.Parameters.AddWithValue("@salmali", set_data.id_salmali.ToString)
                    command.Parameters.AddWithValue("@code_s", IdSanad)
                    command.Parameters.AddWithValue("@r", RSanad)
                    command.Parameters.AddWithValue("@code_h", Trim(h_hy_masarefajaneby.Rows(0)("code_h").ToString))
                    command.Parameters.AddWithValue("@code_g", Val(h_hy_masarefajaneby.Rows(0)("code_g").ToString.Trim))
                    command.Parameters.AddWithValue("@code_k", Val(h_hy_masarefajaneby.Rows(0)("code_k").ToString.Trim))
                    command.Parameters.AddWithValue("@code_m", Val(h_hy_masarefajaneby.Rows(0)("code_m").ToString.Trim))
                    command.Parameters.AddWithValue("@code_t", Val(h_hy_masarefajaneby.Rows(0)("code_t").ToString.Trim))
                    command.Parameters.AddWithValue("@code_mh", "0")
                    If copy_name_hesab = False Then
                        command.Parameters.AddWithValue("@sharh_articl", CType(Form_sorataglam2.TextBox3, Windows.Forms.TextBox).Text.Trim)
                    Else
                        command.Parameters.AddWithValue("@sharh_articl", code_h)
                    End If
                    ' The summed amount goes in as the raw Double, unrounded, unlike the statement
                    ' lines.
                    command.Parameters.AddWithValue("@mab_bad", s_masarefajaneby)
                    command.Parameters.AddWithValue("@mab_bas", 0)
                    command.Parameters.AddWithValue("@code_h_m", Trim(h_hy_masarefajaneby.Rows(0)("code_h").ToString))
                    command.Parameters.AddWithValue("@sh_fish", "0")
                    command.Parameters.AddWithValue("@code_a", set_data.code_a)
                    command.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                    command.Parameters.AddWithValue("@code_b", set_data.code_b)
                    command.Parameters.AddWithValue("@code_da", set_data.code_da)
                    command.Parameters.AddWithValue("@code_dy", set_data.code_dy)
                    command.Parameters.AddWithValue("@code_t2", Val(h_hy_masarefajaneby.Rows(0)("code_t2").ToString.Trim))
                    command.Parameters.AddWithValue("@code_goroh", 0)
                    command.Parameters.AddWithValue("@code_zirgoroh", 0)
                    command.Parameters.AddWithValue("@sh_atf", CType(Form_sorataglam2.TextBox1, Windows.Forms.TextBox).Text.Trim)
                    command.Parameters.AddWithValue("@noe_atf", "صورت اقلام")
                    ' A failed insert is swallowed, and RSanad still advances, which leaves a gap
                    ' in the numbering.
                    Try
                        command.ExecuteNonQuery()
                    Catch ex As Exception
                    End Try
                    RSanad += 1
                End If
            End If
            ' The second extra line mirrors the first. It uses pish_farz row r = 32 and grid
            ' column 10, and its sum goes to mab_bas as a credit.
            If Val(Replace(Form_sorataglam2.TextboxX_fensaro2.Text, ",", "")) > 0 Then
                h_hy_masarefajaneby = objDbfunctions.FunQry("select * from pish_farz  where code_g>0 and  r=32 and salmali=" & Trim(set_data.id_salmali) & " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ", ClsFunction.DataType.DataTable)
                Dim s_masarefajaneby As Double = 0
                For x = 0 To Form_sorataglam2.DataGridView1.Rows.Count - 1
                    If (Form_sorataglam2.DataGridView1.Rows(x).Cells(1).Value = True) Then
                        s_masarefajaneby += Val(Form_sorataglam2.DataGridView1.Rows(x).Cells(10).Value.ToString)
                    End If
                Next
                If h_hy_masarefajaneby.Rows.Count > 0 And s_masarefajaneby > 0 Then

                    Dim code_h As String = ""
                    Try

                        code_h = objDbfunctions.FunQry("select name_m  from code_hasab  where  code_g='" & Val(h_hy_masarefajaneby.Rows(0)("code_g").ToString) & "' and code_k='" & Val(h_hy_masarefajaneby.Rows(0)("code_k").ToString) & "' and code_m='" & Val(h_hy_masarefajaneby.Rows(0)("code_m").ToString) & "' and code_t='" & Val(h_hy_masarefajaneby.Rows(0)("code_t").ToString) & "' and code_t2='" & Val(h_hy_masarefajaneby.Rows(0)("code_t2").ToString) & "' and  salmali='" & set_data.id_salmali & "' and  code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   ", ClsFunction.DataType.[string]).ToString.Trim
                    Catch ex As Exception
                    End Try

                    command = New SqlClient.SqlCommand()
                    command.Connection = ClsFunction.setcon()
                    command.CommandText = "insert into sanad2(salmali,code_s,r,code_h,code_g,code_k,code_m,code_t,code_mh,sharh_articl,mab_bad,mab_bas,code_h_m,sh_fish,code_a,code_sh,code_b,code_da,code_dy,code_t2,code_goroh,code_zirgoroh,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_h,@code_g,@code_k,@code_m,@code_t,@code_mh,@sharh_articl,@mab_bad,@mab_bas,@code_h_m,@sh_fish,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_t2,@code_goroh,@code_zirgoroh,@sh_atf,@noe_atf)"
                    command.Parameters.AddWithValue("@salmali", set_data.id_salmali.ToString)
                    command.Parameters.AddWithValue("@code_s", IdSanad)
                    command.Parameters.AddWithValue("@r", RSanad)
                    command.Parameters.AddWithValue("@code_h", Trim(h_hy_masarefajaneby.Rows(0)("code_h").ToString))
                    command.Parameters.AddWithValue("@code_g", Val(h_hy_masarefajaneby.Rows(0)("code_g").ToString.Trim))
                    command.Parameters.AddWithValue("@code_k", Val(h_hy_masarefajaneby.Rows(0)("code_k").ToString.Trim))
                    command.Parameters.AddWithValue("@code_m", Val(h_hy_masarefajaneby.Rows(0)("code_m").ToString.Trim))
                    command.Parameters.AddWithValue("@code_t", Val(h_hy_masarefajaneby.Rows(0)("code_t").ToString.Trim))
                    command.Parameters.AddWithValue("@code_mh", "0")
                    If copy_name_hesab = False Then
                        command.Parameters.AddWithValue("@sharh_articl", CType(Form_sorataglam2.TextBox3, Windows.Forms.TextBox).Text.Trim)
                    Else
                        command.Parameters.AddWithValue("@sharh_articl", code_h)
                    End If
                    command.Parameters.AddWithValue("@mab_bad", 0)
                    command.Parameters.AddWithValue("@mab_bas", s_masarefajaneby)
                    command.Parameters.AddWithValue("@code_h_m", Trim(h_hy_masarefajaneby.Rows(0)("code_h").ToString))
                    command.Parameters.AddWithValue("@sh_fish", "0")
                    command.Parameters.AddWithValue("@code_a", set_data.code_a)
                    command.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                    command.Parameters.AddWithValue("@code_b", set_data.code_b)
                    command.Parameters.AddWithValue("@code_da", set_data.code_da)
                    command.Parameters.AddWithValue("@code_dy", set_data.code_dy)
                    command.Parameters.AddWithValue("@code_t2", Val(h_hy_masarefajaneby.Rows(0)("code_t2").ToString.Trim))
                    command.Parameters.AddWithValue("@code_goroh", 0)
                    command.Parameters.AddWithValue("@code_zirgoroh", 0)
                    command.Parameters.AddWithValue("@sh_atf", CType(Form_sorataglam2.TextBox1, Windows.Forms.TextBox).Text.Trim)
                    command.Parameters.AddWithValue("@noe_atf", "صورت اقلام")
                    Try
                        command.ExecuteNonQuery()
                    Catch ex As Exception
                    End Try
                    RSanad += 1
                End If
            End If
            Dim command_updateSoratAglam1 As New SqlClient.SqlCommand
            command_updateSoratAglam1.Connection = ClsFunction.setcon()
            command_updateSoratAglam1.CommandText = " update SoratAglam1 set IdSanad=@IdSanad,RSanad=@RSanad where code_s=@code_s and salmali='" & set_data.id_salmali & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  "
            command_updateSoratAglam1.CommandType = CommandType.Text
            command_updateSoratAglam1.Parameters.AddWithValue("@IdSanad", CType(IdSanad, Integer))
            command_updateSoratAglam1.Parameters.AddWithValue("@RSanad", CType(RSanad, Integer))
            command_updateSoratAglam1.Parameters.AddWithValue("@code_s", Trim(Form_sorataglam2.TextBox1.Text))
            command_updateSoratAglam1.ExecuteNonQuery()
            ' The form shows the voucher number in t4, and its RSanad field gets the last credit
            ' line number saved earlier.
            CType(Form_sorataglam2.t4, Windows.Forms.TextBox).Text = IdSanad
            Form_sorataglam2.RSanad = RSanadLast
            ' Clearing Entekhab must come after every query above that selects Entekhab='1' rows.
            ' Run earlier, those queries would find no rows. Once cleared, the same rows cannot be
            ' posted again by a later save. The UPDATE goes through FillByCodeS only to bind
            ' @code_s, and the table it returns is dropped.
            FillByCodeS("update  SoratAglam2 set RSanad='" & RSanad & "',code_ssanad='" & IdSanad & "' ,Entekhab='0' where  Entekhab='1' and   code_s=@code_s and salmali='" & set_data.id_salmali & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", Trim(Form_sorataglam2.TextBox1.Text))
            ' Runs only after every write above has succeeded. Any exception skips these calls.
            Form_moshakhasat_chek2.sabt()
            Form_sorataglam2.db_show()
            data = Nothing

            Return True
        Catch ex As Exception
            ' After the message, the function reaches its end without a Return, so it returns the
            ' default False.
            Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try

    End Function

    Private Function FillByCodeS(ByVal query As String, ByVal code_s As String) As DataTable
        Dim cmd As New SqlClient.SqlCommand(query, ClsFunction.setcon())
        cmd.CommandType = CommandType.Text
        cmd.Parameters.AddWithValue("@code_s", code_s)
        Dim dt As New DataTable
        Using da As New SqlClient.SqlDataAdapter(cmd)
            da.Fill(dt)
        End Using
        Return dt
    End Function

End Class
