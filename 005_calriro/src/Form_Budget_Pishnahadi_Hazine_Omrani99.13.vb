' Copies one account's budget row from one stage's column set into the later stages' column sets,
' across three tables, once the user confirms. The form-wide prefix noe_filde selects the step.
' "pi_" deletes the record, "ms_" copies pi_ into ms_, p_mt_ and mt_, "p_mt_" copies ms_ into
' p_mt_ and mt_, and "mt_" copies p_mt_ into mt_. Every statement targets the same key: salmali
' from id_salmali plus ten code_ fields shared across the form, in budje_pishnahadi_hazineomrani
' and its _manabetamin and _amaliatproge tables. Detail rows left empty in all four column sets
' are then purged and t2_textchang is called. Option Compare Text makes the prefix comparisons
' below case-insensitive.
Option Compare Text
Imports System.Data.SqlClient

Partial Public Class Form_Budget_Pishnahadi_Hazine_Omrani99
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Performs the whole reload for the current key and is reached through ToolStripButton3. It
    ''' returns early, writing nothing, when the button is unusable, no account is chosen or the
    ''' user answers No. The four prefix checks are separate Ifs, but noe_filde holds one value, so
    ''' at most one of them runs. Any other value goes straight to the cleanup deletes.
    ''' </summary>
    Private Sub refresh_k()
        ' Checked inside the method as well, so a call from anywhere else still does nothing while
        ' the button is disabled or hidden.
        If ToolStripButton3.Enabled = False Or ToolStripButton3.Visible = False Then Exit Sub
        Dim cmd2 As SqlCommand
        Dim cmd As SqlCommand
        Dim cmd3 As SqlCommand
        ' A code_g below 1 counts as no account selected. The user is told and sent back to t2
        ' before any SQL is built.
        If code_g < 1 Then
            Pmsgbox.ShowMessage(1, "لطفا حساب مورد نظر را انتخاب نمایید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            t2.Focus()
            Exit Sub
        End If
        ' Yes is the default button. Answering No leaves every table untouched.
        If Pmsgbox.ShowMessage(1, "آیا اطلاعات فوق بارگذاری شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then Exit Sub

        ' At the pi_ stage there is no earlier column set to copy from, so the record is removed
        ' from the main table. It is matched on salmali, trimmed and quoted here, and on the ten
        ' code_ fields code_a through code_t2.
        If noe_filde = "pi_" Then
            objDbfunctions.funNonQry(" delete from   " + "budje_pishnahadi_hazineomrani" + "  where " + "salmali='" + Trim(id_salmali) + "' and code_a='" & code_a & "' " + " and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and code_g='" & code_g & "' and code_k='" & code_k & "' and code_m='" & code_m & "' " + " and code_t='" & code_t & "' and code_t2='" & code_t2 & "'")

            ' The two detail tables are cleared with the identical key, so no _amaliatproge or
            ' _manabetamin row is left for the deleted main row.
            objDbfunctions.funNonQry(" delete from   " + "budje_pishnahadi_hazineomrani_amaliatproge" + "  where " + "salmali='" + Trim(id_salmali) + "' and code_a='" & code_a & "' " + " and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and code_g='" & code_g & "' and code_k='" & code_k & "' and code_m='" & code_m & "' " + " and code_t='" & code_t & "' and code_t2='" & code_t2 & "'")
            objDbfunctions.funNonQry(" delete from   " + "budje_pishnahadi_hazineomrani_manabetamin" + "  where " + "salmali='" + Trim(id_salmali) + "' and code_a='" & code_a & "' " + " and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and code_g='" & code_g & "' and code_k='" & code_k & "' and code_m='" & code_m & "' " + " and code_t='" & code_t & "' and code_t2='" & code_t2 & "'")
        End If


        ' cmd is created and given a connection once here, and the ms_, p_mt_ and mt_ branches all
        ' reuse it. cmd2 and cmd3 each get their own connection from ClsFunction.setcon.
        cmd = New SqlCommand
        cmd.Connection = ClsFunction.setcon()
        ' Within one UPDATE every right-hand side reads the row as it was before the update, so
        ' ms_, p_mt_ and mt_ all receive the same pi_ values. For example, a pi_olaviat of 2
        ' becomes 2 in ms_olaviat, p_mt_olaviat and mt_olaviat.
        If noe_filde = "ms_" Then
            cmd.CommandText = " update " + "budje_pishnahadi_hazineomrani" + " set ms_salshoro=pi_salshoro, ms_salpayan=pi_salpayan, ms_modateejra=pi_modateejra, ms_olaviat=pi_olaviat, ms_address=pi_address, ms_karfarma=pi_karfarma, ms_paymani=pi_paymani, ms_amani=pi_amani, ms_garardadi=pi_garardadi, ms_sayer=pi_sayer, ms_moamalati=pi_moamalati, ms_tamalok=pi_tamalok, ms_ejrayi=pi_ejrayi, ms_jadid=pi_jadid, ms_nimasakhte=pi_nimasakhte, ms_mostamer=pi_mostamer " + " " & _
             ",p_mt_salshoro=pi_salshoro, p_mt_salpayan=pi_salpayan, p_mt_modateejra=pi_modateejra, p_mt_olaviat=pi_olaviat, p_mt_address=pi_address, p_mt_karfarma=pi_karfarma, p_mt_paymani=pi_paymani, p_mt_amani=pi_amani, p_mt_garardadi=pi_garardadi, p_mt_sayer=pi_sayer, p_mt_moamalati=pi_moamalati, p_mt_tamalok=pi_tamalok, p_mt_ejrayi=pi_ejrayi, p_mt_jadid=pi_jadid, p_mt_nimasakhte=pi_nimasakhte, p_mt_mostamer=pi_mostamer" & _
            ", mt_salshoro=pi_salshoro, mt_salpayan=pi_salpayan, mt_modateejra=pi_modateejra, mt_olaviat=pi_olaviat, mt_address=pi_address, mt_karfarma=pi_karfarma, mt_paymani=pi_paymani, mt_amani=pi_amani, mt_garardadi=pi_garardadi, mt_sayer=pi_sayer, mt_moamalati=pi_moamalati, mt_tamalok=pi_tamalok, mt_ejrayi=pi_ejrayi, mt_jadid=pi_jadid, mt_nimasakhte=pi_nimasakhte, mt_mostamer=pi_mostamer, flag=@flag" & _
            " where  " & _
            " salmali=" + Trim(id_salmali) + " and code_a='" & code_a & "' " + " and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and code_g='" & code_g & "' and code_k='" & code_k & "' and code_m='" & code_m & "' " + " and code_t='" & code_t & "' and code_t2='" & code_t2 & "'"
            cmd.CommandType = CommandType.Text
            ' flag is reset to 0 on every matched main row. Unlike the key values, which are
            ' concatenated into the text, it is sent as a parameter.
            cmd.Parameters.AddWithValue("@flag", 0)
            cmd.ExecuteNonQuery()

            cmd2 = New SqlCommand
            cmd2.Connection = ClsFunction.setcon()
            ' Funding-source rows take pi_manbae_tamin and pi_etabar_pishnahadi into the ms_, mt_
            ' and p_mt_ columns, matched on the same key.
            cmd2.CommandText = " update " + "budje_pishnahadi_hazineomrani_manabetamin" + " set ms_manbae_tamin=pi_manbae_tamin,ms_etabar_pishnahadi=pi_etabar_pishnahadi,mt_manbae_tamin=pi_manbae_tamin,mt_etabar_pishnahadi=pi_etabar_pishnahadi ,p_mt_manbae_tamin=pi_manbae_tamin,p_mt_etabar_pishnahadi=pi_etabar_pishnahadi " + " " & _
                                 " where " + _
                                 "   salmali=" + Trim(id_salmali) + " and code_a='" & code_a & "' " + " and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and code_g='" & code_g & "' and code_k='" & code_k & "' and code_m='" & code_m & "' " + " and code_t='" & code_t & "' and code_t2='" & code_t2 & "'"
            cmd2.CommandType = CommandType.Text
            cmd2.ExecuteNonQuery()

            ' cmd gets new text here but still carries the @flag parameter from the first update,
            ' which this text does not reference. Each branch that uses cmd adds @flag exactly
            ' once, and only one branch runs, so the name is never added twice.
            cmd.CommandText = " update " + "budje_pishnahadi_hazineomrani_amaliatproge" + " set " + _
                                " " + _
                                " ms_amaliat=pi_amaliat, ms_vahed=pi_vahed, ms_magdar=pi_magdar, ms_hazinevahed=pi_hazinevahed, ms_dalayel=pi_dalayel," & _
                                " mt_amaliat=pi_amaliat, " + _
                                " mt_vahed=pi_vahed, mt_magdar=pi_magdar, mt_hazinevahed=pi_hazinevahed, mt_dalayel=pi_dalayel " + " " & _
                                ",p_mt_amaliat=pi_amaliat, p_mt_vahed=pi_vahed, p_mt_magdar=pi_magdar, p_mt_hazinevahed=pi_hazinevahed, p_mt_dalayel=pi_dalayel " + " " & _
                                "where " & _
                                "  salmali=" + Trim(id_salmali) + " and code_a='" & code_a & "' " + " and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and code_g='" & code_g & "' and code_k='" & code_k & "' and code_m='" & code_m & "' " + " and code_t='" & code_t & "' and code_t2='" & code_t2 & "'"
            cmd.CommandType = CommandType.Text
            cmd.ExecuteNonQuery()
        End If

        ' Overwrites p_mt_ and mt_ with the ms_ values and leaves pi_ and ms_ unchanged. A later
        ' step at this stage therefore discards any edits made in p_mt_ or mt_.
        If noe_filde = "p_mt_" Then
            ' The same single-statement rule applies: both target sets receive the ms_ values as
            ' they stood before this update.
            cmd.CommandText = " update " + "budje_pishnahadi_hazineomrani" + " set p_mt_salshoro=ms_salshoro, p_mt_salpayan=ms_salpayan, p_mt_modateejra=ms_modateejra, p_mt_olaviat=ms_olaviat, p_mt_address=ms_address, p_mt_karfarma=ms_karfarma, p_mt_paymani=ms_paymani, p_mt_amani=ms_amani, p_mt_garardadi=ms_garardadi, p_mt_sayer=ms_sayer, p_mt_moamalati=ms_moamalati, p_mt_tamalok=ms_tamalok, p_mt_ejrayi=ms_ejrayi, p_mt_jadid=ms_jadid, p_mt_nimasakhte=ms_nimasakhte, p_mt_mostamer=ms_mostamer" & _
            ", mt_salshoro=ms_salshoro, mt_salpayan=ms_salpayan, mt_modateejra=ms_modateejra, mt_olaviat=ms_olaviat, mt_address=ms_address, mt_karfarma=ms_karfarma, mt_paymani=ms_paymani, mt_amani=ms_amani, mt_garardadi=ms_garardadi, mt_sayer=ms_sayer, mt_moamalati=ms_moamalati, mt_tamalok=ms_tamalok, mt_ejrayi=ms_ejrayi, mt_jadid=ms_jadid, mt_nimasakhte=ms_nimasakhte, mt_mostamer=ms_mostamer, flag=@flag" + " where  " & _
            " salmali=" + Trim(id_salmali) + " and code_a='" & code_a & "' " + " and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and code_g='" & code_g & "' and code_k='" & code_k & "' and code_m='" & code_m & "' " + " and code_t='" & code_t & "' and code_t2='" & code_t2 & "'"
            cmd.CommandType = CommandType.Text
            cmd.Parameters.AddWithValue("@flag", 0)
            cmd.ExecuteNonQuery()
            ' cmd is reused with the @flag parameter still attached. This text sets only the mt_
            ' and p_mt_ funding columns from ms_.
            cmd.CommandText = " update " + "budje_pishnahadi_hazineomrani_manabetamin" + " set mt_manbae_tamin=ms_manbae_tamin,mt_etabar_pishnahadi=ms_etabar_pishnahadi ,p_mt_manbae_tamin=ms_manbae_tamin,p_mt_etabar_pishnahadi=ms_etabar_pishnahadi " + " where " & _
            " salmali=" + Trim(id_salmali) + " and code_a='" & code_a & "' " + " and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and code_g='" & code_g & "' and code_k='" & code_k & "' and code_m='" & code_m & "' " + " and code_t='" & code_t & "' and code_t2='" & code_t2 & "'"
            cmd.CommandType = CommandType.Text
            cmd.ExecuteNonQuery()
            ' The _amaliatproge update at this stage runs on its own command and connection, cmd3,
            ' rather than cmd.
            cmd3 = New SqlCommand
            cmd3.Connection = ClsFunction.setcon()
            cmd3.CommandText = " update " + "budje_pishnahadi_hazineomrani_amaliatproge" + " set " + _
                                " " + _
                              " " + _
                                " mt_amaliat=ms_amaliat, " + _
                                " mt_vahed=ms_vahed, mt_magdar=ms_magdar, mt_hazinevahed=ms_hazinevahed, mt_dalayel=ms_dalayel " + " " & _
                                ",p_mt_amaliat=ms_amaliat, p_mt_vahed=ms_vahed, p_mt_magdar=ms_magdar, p_mt_hazinevahed=ms_hazinevahed, p_mt_dalayel=ms_dalayel " + " where " & _
             " salmali=" + Trim(id_salmali) + " and code_a='" & code_a & "' " + " and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and code_g='" & code_g & "' and code_k='" & code_k & "' and code_m='" & code_m & "' " + " and code_t='" & code_t & "' and code_t2='" & code_t2 & "'"
            cmd3.CommandType = CommandType.Text
            cmd3.ExecuteNonQuery()

        End If
        ' Final stage: only mt_ columns are overwritten, each from its p_mt_ counterpart, in all
        ' three tables. pi_, ms_ and p_mt_ stay as they are.
        If noe_filde = "mt_" Then
            cmd.CommandText = " update " + "budje_pishnahadi_hazineomrani" + " set  mt_salshoro=p_mt_salshoro, mt_salpayan=p_mt_salpayan, mt_modateejra=p_mt_modateejra, mt_olaviat=p_mt_olaviat, mt_address=p_mt_address, mt_karfarma=p_mt_karfarma, mt_paymani=p_mt_paymani, mt_amani=p_mt_amani, mt_garardadi=p_mt_garardadi, mt_sayer=p_mt_sayer, mt_moamalati=p_mt_moamalati, mt_tamalok=p_mt_tamalok, mt_ejrayi=p_mt_ejrayi, mt_jadid=p_mt_jadid, mt_nimasakhte=p_mt_nimasakhte, mt_mostamer=p_mt_mostamer, flag=@flag" + " where  " & _
            " salmali=" + Trim(id_salmali) + " and code_a='" & code_a & "' " + " and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and code_g='" & code_g & "' and code_k='" & code_k & "' and code_m='" & code_m & "' " + " and code_t='" & code_t & "' and code_t2='" & code_t2 & "'"
            cmd.CommandType = CommandType.Text
            cmd.Parameters.AddWithValue("@flag", 0)
            cmd.ExecuteNonQuery()
            ' Only mt_manbae_tamin and mt_etabar_pishnahadi change here. No other stage's funding
            ' columns are touched.
            cmd.CommandText = " update " + "budje_pishnahadi_hazineomrani_manabetamin" + " set mt_manbae_tamin=p_mt_manbae_tamin,mt_etabar_pishnahadi=p_mt_etabar_pishnahadi where  " & _
            " salmali=" + Trim(id_salmali) + " and code_a='" & code_a & "' " + " and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and code_g='" & code_g & "' and code_k='" & code_k & "' and code_m='" & code_m & "' " + " and code_t='" & code_t & "' and code_t2='" & code_t2 & "'"
            cmd.CommandType = CommandType.Text
            cmd.ExecuteNonQuery()

            ' Copies the five p_mt_ operation columns into mt_ for the key's _amaliatproge rows.
            cmd.CommandText = " update " + "budje_pishnahadi_hazineomrani_amaliatproge" + " set " + _
                                " " + _
                                " mt_amaliat=p_mt_amaliat, " + _
                                " mt_vahed=p_mt_vahed, mt_magdar=p_mt_magdar, mt_hazinevahed=p_mt_hazinevahed, mt_dalayel=p_mt_dalayel where " & _
             " salmali=" + Trim(id_salmali) + " and code_a='" & code_a & "' " + " and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and code_g='" & code_g & "' and code_k='" & code_k & "' and code_m='" & code_m & "' " + " and code_t='" & code_t & "' and code_t2='" & code_t2 & "'"
            cmd.CommandType = CommandType.Text
            cmd.ExecuteNonQuery()
        End If

        ' Runs after whichever branch ran, including pi_ and an unrecognised prefix. A
        ' _manabetamin row for the key is deleted only if manbae_tamin is empty or null in all
        ' four column sets. The column named by noe_filde plus "manbae_tamin" must also equal the
        ' first cell of the grid's current row, trimmed and with single quotes doubled. For
        ' example, "ms_" builds ms_manbae_tamin=N'…'. With no current row, the value compared is
        ' an empty string.
        objDbfunctions.FunQry(" delete from " + "budje_pishnahadi_hazineomrani" + "_manabetamin   where " & _
        "((pi_manbae_tamin='' or pi_manbae_tamin is null) and (ms_manbae_tamin='' or ms_manbae_tamin is null) and (p_mt_manbae_tamin='' or p_mt_manbae_tamin is null) and (mt_manbae_tamin='' or mt_manbae_tamin is null)) and " & noe_filde & "manbae_tamin=N'" + Trim(If(DataGridView1.CurrentRow Is Nothing, "", DataGridView1.CurrentRow.Cells(0).Value.ToString.Trim)).Replace("'", "''") + "' and " & _
                            " salmali=" + Trim(id_salmali) + " and code_a='" & code_a & "' " + " and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and code_g='" & code_g & "' and code_k='" & code_k & "' and code_m='" & code_m & "' " + " and code_t='" & code_t & "' and code_t2='" & code_t2 & "'", ClsFunction.DataType.DataTable)
        ' Deletes the key's _amaliatproge rows whose amaliat is null or '0' in all four column
        ' sets. Unlike the previous delete, it does not depend on the grid.
        objDbfunctions.FunQry(" delete from " + "budje_pishnahadi_hazineomrani" + "_amaliatproge  where " & _
           "((pi_amaliat is null or pi_amaliat='0') and (p_mt_amaliat is null or p_mt_amaliat='0') and  (ms_amaliat is null or ms_amaliat='0') and (mt_amaliat is null or mt_amaliat='0')  ) and " & _
                    " salmali=" + Trim(id_salmali) + " and code_a='" & code_a & "' " + " and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and code_g='" & code_g & "' and code_k='" & code_k & "' and code_m='" & code_m & "' " + " and code_t='" & code_t & "' and code_t2='" & code_t2 & "'", ClsFunction.DataType.DataTable)

        ' Called only after every update and delete above has been sent.
        Call t2_textchang()
    End Sub

    ''' <summary>
    ''' The toolbar button's only action is refresh_k, which re-checks the button's state before
    ''' doing anything.
    ''' </summary>
    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        Call refresh_k()
    End Sub
    Private Sub t10_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles t10.KeyPress
        ' Setting KeyChar to ChrW(0) drops the keystroke, so only digit characters and Backspace
        ' typed into t10 are accepted.
        If Not IsNumeric(e.KeyChar) And e.KeyChar <> ControlChars.Back Then e.KeyChar = ChrW(0)
    End Sub

End Class
