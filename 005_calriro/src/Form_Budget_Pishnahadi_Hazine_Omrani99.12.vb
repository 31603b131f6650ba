' Runs the form's delete action for one record, keyed by id_salmali and the ten code_* fields,
' across the main table budje_pishnahadi_hazineomrani and its two child tables _manabetamin and
' _amaliatproge. A Yes/No prompt must be confirmed first, after guards on ToolStripButton4 and
' code_g. The prefix in noe_filde then decides the action: "pi_" deletes the matching rows from
' all three tables. "ms_", "p_mt_" and "mt_" instead blank that prefix's columns and those of
' every prefix after it, in that order. Two cleanup deletes then drop child rows that have no
' value left under any prefix, and t2_textchang runs last.
Option Compare Text
Imports Microsoft.Office.Interop
Imports System.Math
Imports Janus.Windows.GridEX
Imports mivirel.printfunctions
Partial Public Class Form_Budget_Pishnahadi_Hazine_Omrani99
    Inherits System.Windows.Forms.Form

#Region " Methods "


    ''' <summary>
    ''' Reads the form fields noe_filde, id_salmali and code_a through code_t2, which must already
    ''' describe the selected record. Every statement filters on all eleven key values, so the
    ''' method acts on whatever record they hold at call time.
    ''' </summary>
    Private Sub delete()
        Dim comm As SqlClient.SqlCommand
        ' Returns silently while ToolStripButton4 is disabled, so the button's enabled state gates
        ' every path into this method.
        If ToolStripButton4.Enabled = False Then : Exit Sub : End If
        ' A code_g below 1 counts as no record selected: an error prompt appears, focus moves to
        ' t2, and nothing is written.
        If code_g < 1 Then
            Pmsgbox.ShowMessage(1, "لطفا حساب مورد نظر را انتخاب نمایید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            t2.Focus()

            Exit Sub
        End If


        ' Only an explicit No stops here; the Yes/No dialog has no other outcome that proceeds
        ' differently.
        If Pmsgbox.ShowMessage(1, "آیا اطلاعات فوق حذف شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If

        ' With Option Compare Text, this comparison ignores case, so "PI_" also matches. This
        ' branch removes whole rows from all three tables. The update branches below compare
        ' against different prefixes, so after a "pi_" delete only the two cleanup statements
        ' still run.
        If noe_filde = "pi_" Then

            objDbfunctions.funNonQry(" delete from   budje_pishnahadi_hazineomrani  where salmali='" & Trim(id_salmali) & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and code_g='" & code_g & "' and code_k='" & code_k & "' and code_m='" & code_m & "'  and code_t='" & code_t & "' and code_t2='" & code_t2 & "'")
            objDbfunctions.funNonQry(" delete from   budje_pishnahadi_hazineomrani_amaliatproge  where salmali='" & Trim(id_salmali) & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and code_g='" & code_g & "' and code_k='" & code_k & "' and code_m='" & code_m & "'  and code_t='" & code_t & "' and code_t2='" & code_t2 & "'")
            objDbfunctions.funNonQry(" delete from   budje_pishnahadi_hazineomrani_manabetamin  where salmali='" & Trim(id_salmali) & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and code_g='" & code_g & "' and code_k='" & code_k & "' and code_m='" & code_m & "'  and code_t='" & code_t & "' and code_t2='" & code_t2 & "'")

        End If
        ' One command is reused for the three statements of whichever update branch runs. Only
        ' CommandText changes between statements, while the connection and parameters carry over.
        comm = New SqlClient.SqlCommand
        comm.Connection = ClsFunction.setcon()
        ' Blanking a stage also blanks every later stage. For example, "ms_" resets the ms_, p_mt_
        ' and mt_ columns but leaves pi_ untouched, and it sets flag back to 0.
        If noe_filde = "ms_" Then
            comm.CommandText = " update budje_pishnahadi_hazineomrani set ms_salshoro='0', ms_salpayan='0', ms_modateejra='0', ms_olaviat='0', ms_address='', ms_karfarma='', ms_paymani='0', ms_amani='0', ms_garardadi='0', ms_sayer='0', ms_moamalati='0', ms_tamalok='0', ms_ejrayi='0', ms_jadid='0', ms_nimasakhte='0', ms_mostamer='0'  ,p_mt_salshoro='0', p_mt_salpayan='0', p_mt_modateejra='0', p_mt_olaviat='0', p_mt_address='', p_mt_karfarma='', p_mt_paymani='0', p_mt_amani='0', p_mt_garardadi='0', p_mt_sayer='0', p_mt_moamalati='0', p_mt_tamalok='0', p_mt_ejrayi='0', p_mt_jadid='0', p_mt_nimasakhte='0', p_mt_mostamer='0', mt_salshoro='0', mt_salpayan='0', mt_modateejra='0', mt_olaviat='0', mt_address='', mt_karfarma='', mt_paymani='0', mt_amani='0', mt_garardadi='0', mt_sayer='0', mt_moamalati='0', mt_tamalok='0', mt_ejrayi='0', mt_jadid='0', mt_nimasakhte='0', mt_mostamer='0', flag=@flag where   salmali=" & Trim(id_salmali) & " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and code_g='" & code_g & "' and code_k='" & code_k & "' and code_m='" & code_m & "'  and code_t='" & code_t & "' and code_t2='" & code_t2 & "'"
            comm.CommandType = CommandType.Text
            ' @flag is added in each of the three update branches, but noe_filde can match only
            ' one of them. The parameter is therefore added once and simply stays on comm for the
            ' two later statements, which do not reference it.
            comm.Parameters.AddWithValue("@flag", 0)
            comm.ExecuteNonQuery()

            ' The funding child rows keep their key but lose the ms_, mt_ and p_mt_ source and
            ' amount. Whether a row is then removed is decided by the cleanup delete further down.
            comm.CommandText = " update budje_pishnahadi_hazineomrani_manabetamin set " & "ms_manbae_tamin='',ms_etabar_pishnahadi='0',mt_manbae_tamin='',mt_etabar_pishnahadi='0' ,p_mt_manbae_tamin='',p_mt_etabar_pishnahadi='0'  where   salmali=" & Trim(id_salmali) & " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and code_g='" & code_g & "' and code_k='" & code_k & "' and code_m='" & code_m & "'  and code_t='" & code_t & "' and code_t2='" & code_t2 & "'"
            comm.CommandType = CommandType.Text
            comm.ExecuteNonQuery()

            ' The operations child rows are reset the same way for the ms_, mt_ and p_mt_ stages,
            ' with text fields set to '' and the rest to zero.
            comm.CommandText = " update budje_pishnahadi_hazineomrani_amaliatproge set   ms_amaliat='0', ms_vahed='0', ms_magdar=0, ms_hazinevahed=0, ms_dalayel='', mt_amaliat='0',  mt_vahed='0', mt_magdar='0', mt_hazinevahed='0', mt_dalayel='' , p_mt_amaliat='0',  p_mt_vahed='0', p_mt_magdar='0', p_mt_hazinevahed='0', p_mt_dalayel=''  where   salmali=" & Trim(id_salmali) & " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and code_g='" & code_g & "' and code_k='" & code_k & "' and code_m='" & code_m & "'  and code_t='" & code_t & "' and code_t2='" & code_t2 & "'"
            comm.CommandType = CommandType.Text
            comm.ExecuteNonQuery()
        End If

        ' "p_mt_" clears p_mt_ and mt_ columns in all three tables, keeping both pi_ and ms_
        ' values.
        If noe_filde = "p_mt_" Then
            comm.CommandText = " update budje_pishnahadi_hazineomrani set p_mt_salshoro='0', p_mt_salpayan='0', p_mt_modateejra='0', p_mt_olaviat='0', p_mt_address='', p_mt_karfarma='', p_mt_paymani='0', p_mt_amani='0', p_mt_garardadi='0', p_mt_sayer='0', p_mt_moamalati='0', p_mt_tamalok='0', p_mt_ejrayi='0', p_mt_jadid='0', p_mt_nimasakhte='0', p_mt_mostamer='0', mt_salshoro='0', mt_salpayan='0', mt_modateejra='0', mt_olaviat='0', mt_address='', mt_karfarma='', mt_paymani='0', mt_amani='0', mt_garardadi='0', mt_sayer='0', mt_moamalati='0', mt_tamalok='0', mt_ejrayi='0', mt_jadid='0', mt_nimasakhte='0', mt_mostamer='0', flag=@flag where   salmali=" & Trim(id_salmali) & " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and code_g='" & code_g & "' and code_k='" & code_k & "' and code_m='" & code_m & "'  and code_t='" & code_t & "' and code_t2='" & code_t2 & "'"
            comm.CommandType = CommandType.Text
            comm.Parameters.AddWithValue("@flag", 0)
            comm.ExecuteNonQuery()

            comm.CommandText = " update budje_pishnahadi_hazineomrani_manabetamin set " & "mt_manbae_tamin='',mt_etabar_pishnahadi='0' ,p_mt_manbae_tamin='',p_mt_etabar_pishnahadi='0'  where   salmali=" & Trim(id_salmali) & " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and code_g='" & code_g & "' and code_k='" & code_k & "' and code_m='" & code_m & "'  and code_t='" & code_t & "' and code_t2='" & code_t2 & "'"
            comm.CommandType = CommandType.Text
            comm.ExecuteNonQuery()

            comm.CommandText = " update budje_pishnahadi_hazineomrani_amaliatproge set   mt_amaliat='0',  mt_vahed='0', mt_magdar='0', mt_hazinevahed='0', mt_dalayel='' , p_mt_amaliat='0',  p_mt_vahed='0', p_mt_magdar='0', p_mt_hazinevahed='0', p_mt_dalayel=''  where   salmali=" & Trim(id_salmali) & " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and code_g='" & code_g & "' and code_k='" & code_k & "' and code_m='" & code_m & "'  and code_t='" & code_t & "' and code_t2='" & code_t2 & "'"
            comm.CommandType = CommandType.Text
            comm.ExecuteNonQuery()
        End If

        ' "mt_" is the last stage, so only its own columns are cleared and earlier stages stay
        ' intact.
        If noe_filde = "mt_" Then
            comm.CommandText = " update budje_pishnahadi_hazineomrani set  mt_salshoro='0', mt_salpayan='0', mt_modateejra='0', mt_olaviat='0', mt_address='', mt_karfarma='', mt_paymani='0', mt_amani='0', mt_garardadi='0', mt_sayer='0', mt_moamalati='0', mt_tamalok='0', mt_ejrayi='0', mt_jadid='0', mt_nimasakhte='0', mt_mostamer='0', flag=@flag where   salmali=" & Trim(id_salmali) & " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and code_g='" & code_g & "' and code_k='" & code_k & "' and code_m='" & code_m & "'  and code_t='" & code_t & "' and code_t2='" & code_t2 & "'"
            comm.CommandType = CommandType.Text
            comm.Parameters.AddWithValue("@flag", 0)
            comm.ExecuteNonQuery()

            comm.CommandText = " update budje_pishnahadi_hazineomrani_manabetamin set " & "mt_manbae_tamin='',mt_etabar_pishnahadi='0'  where   salmali=" & Trim(id_salmali) & " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and code_g='" & code_g & "' and code_k='" & code_k & "' and code_m='" & code_m & "'  and code_t='" & code_t & "' and code_t2='" & code_t2 & "'"
            comm.CommandType = CommandType.Text
            comm.ExecuteNonQuery()


            comm.CommandText = " update budje_pishnahadi_hazineomrani_amaliatproge set   mt_amaliat='0',  mt_vahed='0', mt_magdar='0', mt_hazinevahed='0', mt_dalayel=''  where   salmali=" & Trim(id_salmali) & " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and code_g='" & code_g & "' and code_k='" & code_k & "' and code_m='" & code_m & "'  and code_t='" & code_t & "' and code_t2='" & code_t2 & "'"
            comm.CommandType = CommandType.Text
            comm.ExecuteNonQuery()
        End If


        ' Removes funding rows whose four manbae_tamin columns are all empty or null. The row must
        ' also have the current prefix's manbae_tamin column equal to the first cell of the grid's
        ' current row. Single quotes in that cell are doubled before it is spliced into the
        ' statement, and a missing current row compares against ''.
        objDbfunctions.FunQry(" delete from budje_pishnahadi_hazineomrani_manabetamin   where ((pi_manbae_tamin='' or pi_manbae_tamin is null) and (ms_manbae_tamin='' or ms_manbae_tamin is null) and (p_mt_manbae_tamin='' or p_mt_manbae_tamin is null) and (mt_manbae_tamin='' or mt_manbae_tamin is null)) and " & noe_filde & "manbae_tamin=N'" & Trim(If(DataGridView1.CurrentRow Is Nothing, "", DataGridView1.CurrentRow.Cells(0).Value.ToString.Trim)).Replace("'", "''") & "' and  salmali=" & Trim(id_salmali) & " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and code_g='" & code_g & "' and code_k='" & code_k & "' and code_m='" & code_m & "'  and code_t='" & code_t & "' and code_t2='" & code_t2 & "'", ClsFunction.DataType.DataTable)
        ' Removes operations rows left with no amaliat under any prefix, each column being null or
        ' '0'. For example, after an "mt_" delete, a row with pi_amaliat, ms_amaliat and
        ' p_mt_amaliat all '0' now has mt_amaliat '0' too and is deleted. A row whose pi_amaliat
        ' holds a value stays.
        objDbfunctions.FunQry(" delete from budje_pishnahadi_hazineomrani_amaliatproge  where ((pi_amaliat is null or pi_amaliat='0') and (p_mt_amaliat is null or p_mt_amaliat='0') and  (ms_amaliat is null or ms_amaliat='0') and (mt_amaliat is null or mt_amaliat='0')  ) and  salmali=" & Trim(id_salmali) & " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and code_g='" & code_g & "' and code_k='" & code_k & "' and code_m='" & code_m & "'  and code_t='" & code_t & "' and code_t2='" & code_t2 & "'", ClsFunction.DataType.DataTable)

        ' Called only after every write above, so whatever it reloads sees the cleared and deleted
        ' rows.
        t2_textchang()
    End Sub

#End Region

End Class
