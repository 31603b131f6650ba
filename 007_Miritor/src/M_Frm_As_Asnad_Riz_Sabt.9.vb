' Records an accounting document header in table sanad1 for whichever source form is currently
' visible, then hands the new document number to that form's detail-insert routine. The toolbar
' click runs new_sand, which checks test_bastan_hesab around a confirmation prompt and reads the
' date, totals and description from the visible form's text boxes into insert_sanad1.
' insert_sanad1 checks the date against earlier documents and the server date, takes the next
' code_s, inserts the row, sets its Atf field and calls the matching insert_sanad2_* routine.
' Every query is scoped by the fiscal year and the code_a, code_sh, code_b, code_da and code_dy
' values held in [set_data].
Imports System.Data.SqlClient
Partial Public Class M_Frm_As_Asnad_Riz_Sabt
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True only when a samat row for the current [set_data] codes has ControlDateSanad
    ''' equal to '1'. With no such row it returns False, and insert_sanad1 then skips its date-order
    ''' check.
    ''' </summary>
    Function TestControlDate() As Boolean
        Dim dt_date As New DataTable
        dt_date = objDbfunctions.FunQry(" select ControlDateSanad from samat where ControlDateSanad='1' and code_a='" & [set_data].code_a & "'  and code_sh='" & [set_data].code_sh & "' and code_b='" & [set_data].code_b & "' and code_da='" & [set_data].code_da & "' and code_dy='" & [set_data].code_dy & "'", ClsFunction.DataType.DataTable)
        If dt_date.Rows.Count > 0 Then
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' date_s is a Shamsi date string. The method returns without inserting anything when the
    ''' date-order check fails or the user declines a future date, so callers get no result or flag
    ''' back.
    ''' </summary>
    Sub insert_sanad1(ByVal date_s As String, ByVal sum_bad As Decimal, ByVal sum_bas As Decimal, ByVal sharh As String)
        Dim code_s As Integer
        Dim cmd As SqlCommand
        Dim dt As New DataTable
        ' Looks for documents in the same fiscal year and code scope dated after date_s. Quotes in
        ' date_s are doubled so they fit the literal.
        dt = objDbfunctions.FunQry("select code_s from sanad1 where date_s>'" & Replace(Trim(date_s), "'", "''") & "' and " & " " & " salmali=" & Trim([set_data].id_salmali.ToString()) & "      and code_a='" & [set_data].code_a & "'  and code_sh='" & [set_data].code_sh & "' and code_b='" & [set_data].code_b & "' and code_da='" & [set_data].code_da & "' and code_dy='" & [set_data].code_dy & "'  ", ClsFunction.DataType.DataTable)
        ' And evaluates both sides, so TestControlDate runs its query even when no later document
        ' exists. The insert is blocked only when later documents exist and the samat flag is on.
        ' When this form is hidden, it exits silently without a message.
        If dt.Rows.Count > 0 And TestControlDate() = True Then
            If Me.Visible = True Then
                Pmsgbox.ShowMessage(1, "تاریخ مورد نظر از اسناد  قبلی کوچکتر می باشد", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            End If
            Exit Sub
        End If

        ' Both sides go through shamsi_to_miliadi.tabdil: the server date dRemoteDate is first
        ' turned into Shamsi, so the two dates are compared in the same form. Answering Yes
        ' continues. When this form is hidden no prompt appears and the future date is accepted.
        If shamsi_to_miliadi.tabdil(date_s) > shamsi_to_miliadi.tabdil(MiladiToShamsi.tabdil(dRemoteDate.Year, dRemoteDate.Month, dRemoteDate.Day)) Then
            If Me.Visible = True Then
                If Pmsgbox.ShowMessage(1, "تاریخ مورد نظر بزرگتر از تاریخ سیستم میباشد", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.Yes Then
                Else
                    Exit Sub
                End If
            End If
        End If
        ' The next number is the highest code_s in the same fiscal year and code scope plus one,
        ' so the numbering restarts per scope. For example, a maximum of 41 gives 42.
        code_s = Val(Trim(objDbfunctions.FunQry("select max (code_s) from sanad1 where salmali=" & [set_data].id_salmali.ToString() & "      and code_a='" & [set_data].code_a & "'  and code_sh='" & [set_data].code_sh & "' and code_b='" & [set_data].code_b & "' and code_da='" & [set_data].code_da & "' and code_dy='" & [set_data].code_dy & "'  ", ClsFunction.DataType.Int64).ToString())) + 1

        cmd = New SqlCommand
        cmd.Connection = ClsFunction.setcon()
        ' taraz is stored True, sabt_m and sabt_g False, and noe, ekhtalaf and code_sal 0 for
        ' every header created here. Only the date, description and the two totals vary with the
        ' caller.
        cmd.CommandText = "insert into sanad1(salmali,code_s,date_s,sharh,taraz,sabt_m,sabt_g,noe,sum_bad,sum_bas,ekhtalaf,code_sal , " & " code_a, code_sh, code_b, code_da, code_dy" & ")values(@salmali,@code_s,@date_s,@sharh,@taraz,@sabt_m,@sabt_g,@noe,@sum_bad,@sum_bas,@ekhtalaf,@code_sal, " & " @code_a, @code_sh, @code_b, @code_da, @code_dy" & ")"
        cmd.Parameters.AddWithValue("@salmali", [set_data].id_salmali.ToString())
        cmd.Parameters.AddWithValue("@code_s", code_s)
        cmd.Parameters.AddWithValue("@date_s", date_s)
        cmd.Parameters.AddWithValue("@sharh", sharh)
        cmd.Parameters.AddWithValue("@taraz", True)
        cmd.Parameters.AddWithValue("@sabt_m", False)
        cmd.Parameters.AddWithValue("@sabt_g", False)
        cmd.Parameters.AddWithValue("@noe", 0)
        cmd.Parameters.AddWithValue("@sum_bad", sum_bad)
        cmd.Parameters.AddWithValue("@sum_bas", sum_bas)
        cmd.Parameters.AddWithValue("@ekhtalaf", 0)
        cmd.Parameters.AddWithValue("@code_sal", 0)
        cmd.Parameters.AddWithValue("@code_a", [set_data].code_a)
        cmd.Parameters.AddWithValue("@code_sh", [set_data].code_sh)
        cmd.Parameters.AddWithValue("@code_b", [set_data].code_b)
        cmd.Parameters.AddWithValue("@code_da", [set_data].code_da)
        cmd.Parameters.AddWithValue("@code_dy", [set_data].code_dy)
        cmd.ExecuteNonQuery()

        ' After the insert, the new row is found by the same key (code_s, fiscal year, codes), and
        ' Atf is set to the same number as code_s.
        objDbfunctions.FunQry("update sanad1 set Atf='" & code_s & "'  where code_s='" & code_s & "' and salmali='" & [set_data].id_salmali & "' and code_a='" & [set_data].code_a & "'  and code_sh='" & [set_data].code_sh & "' and code_b='" & [set_data].code_b & "' and code_da='" & [set_data].code_da & "' and code_dy='" & [set_data].code_dy & "' ", ClsFunction.DataType.DataTable)
        ' The detail rows are written by the routine for each visible form. M_Frm_As_Pardakht_Vam
        ' and D_Frm_Av_Vam_Fardi share insert_sanad2_Form_As_Pardakht_Vam.
        If Miritor.M_Frm_As_Asnad_Riz.Visible = True Then
            insert_sanad2_Form_As_Asnad_Riz(code_s)
        End If
        If Miritor.M_Frm_As_Pardakht_Hogog1A.Visible = True Then
            insert_sanad2_Form_As_Pardakht_Hogog(code_s)
        End If
        If Miritor.M_Frm_As_Pardakht_Hogog1.Visible = True Then
            insert_sanad2_Form_As_Pardakht_HogogM(code_s)
        End If
        If Miritor.M_Frm_As_Pardakht_Vam.Visible = True Then
            insert_sanad2_Form_As_Pardakht_Vam(code_s)
        End If
        If Miritor.D_Frm_Av_Vam_Fardi.Visible = True Then
            insert_sanad2_Form_As_Pardakht_Vam(code_s)
        End If
        If Miritor.M_Frm_As_Pardakht_alalhasab.Visible = True Then
            insert_sanad2_Form_As_Pardakht_alalhasab(code_s)
        End If
        If Miritor.Form_P_Pardakhte_Maliat.Visible = True Then
            insert_sanad2_Form_p_pardakhtmaliat(code_s)
        End If
    End Sub
    Private Sub new_sand()
        ' test_bastan_hesab runs before the prompt and again after the user answers, so the second
        ' result reflects the state at the moment of saving.
        If test_bastan_hesab() = False Then
            Exit Sub
        End If
        If Pmsgbox.ShowMessage(1, "آیا می خواهید سند فوق ثبت شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If
        If test_bastan_hesab() = False Then
            Exit Sub
        End If
        ' Commas are stripped so a formatted amount such as "1,250,000" becomes 1250000 when
        ' converted to Decimal. Only this form passes separate debit and credit boxes. The forms
        ' below pass one box for both totals, and the last two pass an empty description.
        If Miritor.M_Frm_As_Asnad_Riz.Visible = True Then
            insert_sanad1(Trim(Miritor.M_Frm_As_Asnad_Riz.t4.Text), Replace(Miritor.M_Frm_As_Asnad_Riz.t7.Text, ",", ""), Replace(Miritor.M_Frm_As_Asnad_Riz.t8.Text, ",", ""), Trim(Miritor.M_Frm_As_Asnad_Riz.t6.Text))
        End If
        If Miritor.M_Frm_As_Pardakht_Hogog1A.Visible = True Then
            insert_sanad1(Trim(Miritor.M_Frm_As_Pardakht_Hogog1A.t2.Text), Replace(Miritor.M_Frm_As_Pardakht_Hogog1A.t8.Text, ",", ""), Replace(Miritor.M_Frm_As_Pardakht_Hogog1A.t8.Text, ",", ""), Trim(Miritor.M_Frm_As_Pardakht_Hogog1A.t7.Text))
        End If
        If Miritor.M_Frm_As_Pardakht_Hogog1.Visible = True Then
            insert_sanad1(Trim(Miritor.M_Frm_As_Pardakht_Hogog1.t2.Text), Replace(Miritor.M_Frm_As_Pardakht_Hogog1.t8.Text, ",", ""), Replace(Miritor.M_Frm_As_Pardakht_Hogog1.t8.Text, ",", ""), Trim(Miritor.M_Frm_As_Pardakht_Hogog1.t7.Text))
        End If
        If Miritor.M_Frm_As_Pardakht_Vam.Visible = True Then
            insert_sanad1(Trim(Miritor.M_Frm_As_Pardakht_Vam.t2.Text), Replace(Miritor.M_Frm_As_Pardakht_Vam.t8.Text, ",", ""), Replace(Miritor.M_Frm_As_Pardakht_Vam.t8.Text, ",", ""), Trim(Miritor.M_Frm_As_Pardakht_Vam.t7.Text))
        End If
        If Miritor.M_Frm_As_Kasregeste_Vam.Visible = True Then
            insert_sanad1(Trim(Miritor.M_Frm_As_Kasregeste_Vam.t2.Text), Replace(Miritor.M_Frm_As_Kasregeste_Vam.t8.Text, ",", ""), Replace(Miritor.M_Frm_As_Kasregeste_Vam.t8.Text, ",", ""), Trim(Miritor.M_Frm_As_Kasregeste_Vam.t7.Text))
        End If

        If Miritor.M_Frm_As_Pardakht_alalhasab.Visible = True Then
            insert_sanad1(Trim(Miritor.M_Frm_As_Pardakht_alalhasab.t2.Text), Replace(Miritor.M_Frm_As_Pardakht_alalhasab.t8.Text, ",", ""), Replace(Miritor.M_Frm_As_Pardakht_alalhasab.t8.Text, ",", ""), Trim(Miritor.M_Frm_As_Pardakht_alalhasab.t7.Text))
        End If
        If Miritor.Form_P_Pardakhte_Maliat.Visible = True Then
            insert_sanad1(Trim(Miritor.Form_P_Pardakhte_Maliat.t2.Text), Replace(Miritor.Form_P_Pardakhte_Maliat.t19.Text, ",", ""), Replace(Miritor.Form_P_Pardakhte_Maliat.t19.Text, ",", ""), "")
        End If
        If Miritor.D_Frm_Av_Vam_Fardi.Visible = True Then
            insert_sanad1(Trim(Miritor.D_Frm_Av_Vam_Fardi.t2.Text), Replace(Miritor.D_Frm_Av_Vam_Fardi.t5.Text, ",", ""), Replace(Miritor.D_Frm_Av_Vam_Fardi.t5.Text, ",", ""), "")
        End If
    End Sub

    ''' <summary>
    ''' The toolbar button only starts new_sand; all checks and prompts happen there.
    ''' </summary>
    Private Sub ToolStripButton15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton15.Click
        new_sand()
    End Sub

End Class
