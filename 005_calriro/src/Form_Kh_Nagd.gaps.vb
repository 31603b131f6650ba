Option Compare Text
Imports System.Data.SqlClient
' Routines of Form_Kh_Nagd (cheques cashed or handed to the bank, nagde_vagozari_daryafty1/2) that
' its handlers call but no file held: sabt and b_sabt after their twins on Form_Kh_Odat, the
' id_r numbering of the deposit lines, and the checks of whether a cheque may join or leave this
' document. Grid columns as db_show binds them: 8 ticked, 27 cheque id, 43/44 the cheque's
' earlier status, 45 the line's id_r.
Partial Public Class Form_Kh_Nagd
    Inherits System.Windows.Forms.Form

    Private Function NagdCommand(ByVal sql As String) As SqlCommand
        Dim cmd As New SqlCommand(sql, ClsFunction.setcon())
        cmd.Parameters.AddWithValue("@code", Val(t1.Text))
        AddFilterParameters(cmd)
        Return cmd
    End Function

    ''' <summary>
    ''' Next id_r for a deposit line: one past the highest id_r in nagde_vagozari_daryafty2 (the
    ''' cheque's IdNagde and the line's bank rows refer to it).
    ''' </summary>
    Private Function max_id_r() As Integer
        Dim v As Object = NagdCommand("select max(id_r) from nagde_vagozari_daryafty2").ExecuteScalar()
        Return CInt(Val(If(v Is Nothing OrElse IsDBNull(v), "0", v.ToString))) + 1
    End Function

    ''' <summary>
    ''' IdNagde the cheque of grid row i goes back to when it leaves this document: the id_r of
    ''' its latest line in another deposit document (condition shart added), or 0.
    ''' </summary>
    Private Function max_id_r_d(ByVal i As Integer, ByVal shart As String) As Integer
        Dim cmd As SqlCommand = NagdCommand("select max(id_r) from nagde_vagozari_daryafty2 where id_chek=@id_chek and code<>@code and salmali=@salmali and code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy " & shart)
        cmd.Parameters.AddWithValue("@id_chek", Val(DataGridView1.Rows(i).Cells(27).Value & ""))
        Dim v As Object = cmd.ExecuteScalar()
        Return CInt(Val(If(v Is Nothing OrElse IsDBNull(v), "0", v.ToString)))
    End Function

    ''' <summary>
    ''' True when the cheque of row r may join this document: its status before (column 43) keeps
    ''' it at the cashbox (also when returned) and is still its status now, i.e. no other document
    ''' has taken it since the list was loaded. ralrator 1 explains a refusal; 3 (the select-all
    ''' box) refuses silently.
    ''' </summary>
    Private Function chek_in_sandog(ByVal r As Integer, ByVal ralrator As Integer, ByVal vaziat As String) As Boolean
        Dim ok As Boolean = vaziat = "nazdesandog" Or vaziat = "bargashti" Or vaziat = "nazdesandogbargashti"
        If ok Then
            Dim cmd As SqlCommand = NagdCommand("select vaziat from daryaft2 where id=@id")
            cmd.Parameters.AddWithValue("@id", Val(DataGridView1.Rows(r).Cells(27).Value & ""))
            Dim cur As Object = cmd.ExecuteScalar()
            ok = cur IsNot Nothing AndAlso Not IsDBNull(cur) AndAlso Trim(cur.ToString) = vaziat
        End If
        If Not ok And ralrator = 1 Then
            Pmsgbox.ShowMessage(1, "چک مورد نظر استفاده شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End If
        Return ok
    End Function

    ''' <summary>
    ''' True when the cheque of row r may leave this document: the document has no voucher yet
    ''' (t3) and the cheque still stands on this document's line (daryaft2.IdNagde = the line's
    ''' id_r), i.e. no later cashing, collection or return has taken it. ralrator 1 explains a
    ''' refusal for one cheque, 2 for a batch; 0 and 3 refuse silently.
    ''' </summary>
    Private Function chek_in_bank(ByVal r As Integer, ByVal ralrator As Integer) As Boolean
        Dim ok As Boolean = True
        Try
            Dim id_line As Integer = CInt(Val(DataGridView1.Rows(r).Cells(45).Value & ""))
            If id_line > 0 Then
                Dim cmd As SqlCommand = NagdCommand("select IdNagde from daryaft2 where id=@id")
                cmd.Parameters.AddWithValue("@id", Val(DataGridView1.Rows(r).Cells(27).Value & ""))
                Dim v As Object = cmd.ExecuteScalar()
                ok = v Is Nothing OrElse IsDBNull(v) OrElse Val(v.ToString) = id_line OrElse Val(v.ToString) = 0
            End If
        Catch ex As Exception
            ok = False
        End Try
        If Not ok Then
            If ralrator = 1 Then Pmsgbox.ShowMessage(1, "چک مورد نظر استفاده شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            If ralrator = 2 Then Pmsgbox.ShowMessage(1, "برخی از چکها استفاده شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End If
        Return ok
    End Function

    ''' <summary>
    ''' Applies the tick just toggled on the current row (column 8): a ticked cheque joins the
    ''' document (sabt_kol), an unticked one leaves it (delete_koli); a refused change is undone.
    ''' The totals t7 (amount) and t8 (count) follow.
    ''' </summary>
    Private Sub endedit()
        Dim row As DataGridViewRow = DataGridView1.CurrentRow
        If row Is Nothing Then Exit Sub
        Dim i As Integer = row.Index
        If Trim(t1.Text) = "" Or Val(t1.Text) = 0 Then insert()
        Dim ticked As Boolean = Not IsDBNull(row.Cells(8).Value) AndAlso row.Cells(8).Value IsNot Nothing AndAlso CBool(row.Cells(8).Value)
        If ticked Then
            If chek_in_sandog(i, 1, Trim(row.Cells(43).Value & "")) Then
                sabt_kol(i)
            Else
                row.Cells(8).Value = False
            End If
        Else
            If chek_in_bank(i, 1) Then
                delete_koli(i)
            Else
                row.Cells(8).Value = True
            End If
        End If
        Dim total As Decimal = 0, count As Integer = 0
        For Each r As DataGridViewRow In DataGridView1.Rows
            If Not IsDBNull(r.Cells(8).Value) AndAlso r.Cells(8).Value IsNot Nothing AndAlso CBool(r.Cells(8).Value) Then
                total += Val(r.Cells(1).Value & "")
                count += 1
            End If
        Next
        t7.Text = total
        t8.Text = count
        set_sabt()
    End Sub

    ''' <summary>
    ''' Saves document t1 and posts it through the voucher dialog, as sabt on Form_Kh_Odat: refused
    ''' while Save is off, while another user holds it or once the year's books are closed.
    ''' </summary>
    Private Sub sabt()
        If SaveToolStripButton.Enabled = False Then Exit Sub
        If test_shabake() = False Then
            Pmsgbox.ShowMessage(1, " کد شماره " & t1.Text & " توسط کاربر " & namekarbar & " باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            t1.Focus()
            Exit Sub
        End If
        If Val(NagdCommand("select count(*) from sanad where (noe='1' or noe='2') and salmali=@salmali and code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy").ExecuteScalar().ToString) > 0 Then
            Pmsgbox.ShowMessage(1, "حسابها بسته شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Try
            DataGridView1.EndEdit()
        Catch ex As Exception
        End Try
        If sabt_ereor() = False Then Exit Sub
        sabt1()
        Form_sabt_sanada.ShowDialog()
    End Sub

    ''' <summary>
    ''' Takes the posting of document t1 back, as b_sabt on Form_Kh_Odat: its lines (noe_atf
    ''' 'نقد چک') leave voucher t3 and the header forgets the voucher; refused while the voucher is
    ''' open elsewhere or already permanent (sabt_m).
    ''' </summary>
    Private Sub b_sabt()
        If ToolStripButton3.Enabled = False Then Exit Sub
        If test_shabake() = False Then
            Pmsgbox.ShowMessage(1, " کد شماره " & t1.Text & " توسط کاربر " & namekarbar & " باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            t1.Focus()
            Exit Sub
        End If
        If Val(t3.Text) = 0 Then
            Pmsgbox.ShowMessage(1, " فرم شماره " & t1.Text & " ثبت نشده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        If Val(NagdCommand("select count(*) from sanad where (noe='1' or noe='2') and salmali=@salmali and code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy").ExecuteScalar().ToString) > 0 Then
            Pmsgbox.ShowMessage(1, "حسابها بسته شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Dim flag As New SqlCommand("select count(*) from FrmFlagShow where FrmName='Form_sanad_h' and code=@code and salmali=@salmali and code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy", ClsFunction.setconsys())
        flag.Parameters.AddWithValue("@code", Val(t3.Text))
        AddFilterParameters(flag)
        Try
            If Val(flag.ExecuteScalar().ToString) > 0 Then
                Pmsgbox.ShowMessage(1, " سند شماره " & t3.Text & " باز شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If
        Catch ex As Exception
        End Try
        Dim cmd As SqlCommand = NagdCommand("select sabt_m from sanad1 where code_s=@code_s and salmali=@salmali and code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy")
        cmd.Parameters.AddWithValue("@code_s", Val(t3.Text))
        Dim sabt_m As Object = cmd.ExecuteScalar()
        If sabt_m IsNot Nothing AndAlso Not IsDBNull(sabt_m) AndAlso CBool(sabt_m) Then
            Pmsgbox.ShowMessage(1, "  سند شماره  " & t3.Text & " ثبت شده است لطفا سند فوق را برگشت دهید  ", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        If Pmsgbox.ShowMessage(1, "آیا می خواهید فرم شماره " & t1.Text & " برگشت داده شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) <> Windows.Forms.DialogResult.Yes Then Exit Sub
        cmd.CommandText = "delete from sanad2 where code_s=@code_s and sh_atf=@sh_atf and noe_atf=N'نقد چک' and salmali=@salmali and code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy"
        cmd.Parameters.AddWithValue("@sh_atf", Trim(t1.Text))
        cmd.ExecuteNonQuery()
        cmd.CommandText = "update nagde_vagozari_daryafty1 set code_s=0 where code=@code and salmali=@salmali and code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy"
        cmd.ExecuteNonQuery()
        t3.Text = ""
        set_sabt()
    End Sub

    ''' <summary>
    ''' Format 2 (the Mellat bank's original slip, vosol_chek_melat1/2/3): one slip for every six
    ''' rows of dt_show_print, with the bank account of the slip's first cheque, as print_form2 does
    ''' for format 4. With taki set it previews each slip, otherwise it prints the three copies.
    ''' </summary>
    Private Sub print_form(Optional ByVal taki As Boolean = False)
        Dim melicode As String = ""
        Dim dt_melish As DataTable = objDbfunctions.FunQry_sys("select sh_mali from shercat where id='" & Replace(id_shercat, "'", "''") & "' ", ClsFunction.DataType.DataTable)
        If dt_melish.Rows.Count > 0 Then melicode = dt_melish.Rows(0).Item(0).ToString.Trim
        Dim count As Integer = 1
        While count <= dt_show_print.Rows.Count
            Dim first As DataRow = dt_show_print.Rows(count - 1)
            Dim cmd As SqlCommand = NagdCommand("SELECT shomare_hesab, name_hesab, name FROM moshakhasat_bank_show where salmali=@salmali and code_g=@g and code_k=@k and code_m=@m and code_t=@t and code_t2=@t2 and format_chap_chek<>'0' and code_a=@code_a and Expr1=@code_sh and Expr2=@code_b and code_da=@code_da and code_dy=@code_dy")
            cmd.Parameters.AddWithValue("@g", Val(first("code_g_bankr").ToString))
            cmd.Parameters.AddWithValue("@k", Val(first("code_k_bankr").ToString))
            cmd.Parameters.AddWithValue("@m", Val(first("code_m_bankr").ToString))
            cmd.Parameters.AddWithValue("@t", Val(first("code_t_bankr").ToString))
            cmd.Parameters.AddWithValue("@t2", Val(first("code_t2_bankr").ToString))
            dt_bank = New DataTable
            Call New SqlDataAdapter(cmd).Fill(dt_bank)
            Dim reports() As CrystalDecisions.CrystalReports.Engine.ReportDocument = {New vosol_chek_melat1, New vosol_chek_melat2, New vosol_chek_melat3}
            Dim last As Integer = Math.Min(count + 5, dt_show_print.Rows.Count)
            Dim total As Double = 0
            For Each rep As CrystalDecisions.CrystalReports.Engine.ReportDocument In reports
                seting(rep)
                rep.SetParameterValue("codemeli", melicode)
                If dt_bank.Rows.Count > 0 Then
                    rep.SetParameterValue("name_sh", Trim(dt_bank.Rows(0).Item("name").ToString))
                    rep.SetParameterValue("shomare_hasab", "شماره حساب " & Trim(dt_bank.Rows(0).Item("shomare_hesab").ToString) & " نام صاحب حساب " & Trim(dt_bank.Rows(0).Item("name_hesab").ToString))
                End If
                rep.SetParameterValue("date_barge", "تاریخ " & Trim(t2.Text))
                If dt_adress IsNot Nothing AndAlso dt_adress.Rows.Count > 0 Then
                    rep.SetParameterValue("telphon", "نشانی صاحب حساب : " & Trim(dt_adress.Rows(0).Item(0).ToString) & " تلفن : " & Trim(dt_adress.Rows(0).Item(1).ToString))
                End If
                total = 0
                For slot As Integer = 1 To 6
                    Dim i As Integer = count - 1 + slot - 1
                    Dim real As Boolean = i < last
                    rep.SetParameterValue("date" & slot, If(real, Trim(dt_show_print.Rows(i).Item("date_chek").ToString), ""))
                    rep.SetParameterValue("sh_chek" & slot, If(real, Trim(dt_show_print.Rows(i).Item("sh_chek").ToString), ""))
                    rep.SetParameterValue("sh_hasab" & slot, If(real, Trim(dt_show_print.Rows(i).Item("sh_jari").ToString), ""))
                    rep.SetParameterValue("name_bank" & slot, If(real, Trim(dt_show_print.Rows(i).Item("name_bank_shobe").ToString), ""))
                    rep.SetParameterValue("mab" & slot, If(real, Trim(dt_show_print.Rows(i).Item("mablag_chek").ToString), "0"))
                    If real Then total += Val(dt_show_print.Rows(i).Item("mablag_chek").ToString)
                Next
                rep.SetParameterValue("mabh", DateFunction.mablaghorofi(Trim(total.ToString)))
                rep.SetParameterValue("tadavagh", " : وجه" & (last - count + 1).ToString & " برگ چک/چکهای مشروحه زیر را پس از وصول به حساب تعین شده ذیل منظور فرمائید")
            Next
            If taki Then
                Form_gozaresh.CrystalReportViewer1.ReportSource = reports(0)
                Form_gozaresh.ShowDialog()
            Else
                Try
                    For Each rep As CrystalDecisions.CrystalReports.Engine.ReportDocument In reports
                        rep.PrintToPrinter(1, True, 1, 1000)
                    Next
                Catch ex As Exception
                End Try
            End If
            count = count + 6
        End While
    End Sub

End Class
