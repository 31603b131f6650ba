' Event handlers and helpers for a payment form that keep its fields, toolbar buttons and
' navigator in step with the record's state. The amount in t8, the voucher number in t3 and the
' flag sabtsanad together decide what may be edited: a positive amount pins the record keys and
' navigation, while a non-zero t3 or sabtsanad loads the voucher and locks the entry fields.
' Typing an account code in t9 fills the form-level code_g..code_t2 fields, which max_sh_chek and
' test_sh_chek then read, so t9 must be resolved before either runs. c2 index 0 selects the
' bank/cheque path, where cheque fields are filled and checked against unused cheques; index 1
' skips them. Every query is scoped by set_data's code_a, code_sh, code_b, code_da and code_dy,
' most also by fiscal year.
Imports fensaro
Imports combobox_fensaro
Imports CheckBx

Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports calriro


Partial Public Class M_Frm_As_Pardakht_alalhasab
    Inherits System.Windows.Forms.Form

    Private Sub t8_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles t8.TextChanged
        If Trim(t8.Text) = "0" Then t8.Clear()
        ' Strips existing separators and re-formats with thousands grouping, e.g. typing "12345"
        ' becomes "12,345"; Val stops at the first non-numeric character, so trailing text is
        ' dropped.
        t8.Text = Format(Val(Replace(t8.Text, ",", "")), "###,###,###,###,###,###,###,###")
        ' Reassigning Text moves the caret, so it is put back at the end to let typing continue.
        t8.SelectionStart = Len(t8.Text)

        ' A positive amount freezes t4, t6 and c1, which together with t1 form the key used by
        ' delete and by noe_atf in t3's handler; t1 itself is locked only by the block below.
        If Val(Replace(t8.Text, ",", "")) > 0 Then
            t4.Enabled = False
            t6.Enabled = False
            c1.Enabled = False
        Else
            t1.Enabled = True
            t4.Enabled = True
            t6.Enabled = True
            c1.Enabled = True
        End If
        ' Navigation is locked by the amount only while t3 is zero and the list is unsaved. Once t3
        ' holds a voucher, or the list is saved without one (sabtsanad), t3's handler owns these
        ' controls.
        If Val(t3.Text) = 0 And Not sabtsanad Then
            If Val(Replace(t8.Text, ",", "")) > 0 Then
                t1.Enabled = False
                ToolStripButton15.Enabled = False
                BindingNavigatorMoveFirstItem.Enabled = False
                BindingNavigatorMovePreviousItem.Enabled = False
                BindingNavigatorMoveNextItem.Enabled = False
                BindingNavigatorMoveLastItem.Enabled = False
            Else
                t1.Enabled = True
                ToolStripButton15.Enabled = True
                BindingNavigatorMoveFirstItem.Enabled = True
                BindingNavigatorMovePreviousItem.Enabled = True
                BindingNavigatorMoveNextItem.Enabled = True
                BindingNavigatorMoveLastItem.Enabled = True
            End If
        End If

    End Sub

    Private Sub t4_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles t4.TextChanged
        ' Looks up noe_estekhdam for the code in t4; Val turns a blank or non-numeric t4 into 0,
        ' which is then matched as the string '0'.
        dt = objDbfunctions.FunQry("SELECT noe_estekhdam from p_estekhdam where code_estekhdam = '" & Val(t4.Text) & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            t5.Text = Trim(dt.Rows(0)(0).ToString)
        Else
            t5.Clear()
        End If
    End Sub


    Private Sub t9_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles t9.TextChanged

        Dim shart As String = ""
        ' On the bank path (c2 index 0) the search is narrowed to code_g 1 plus the extra
        ' condition held in shart_bank.
        If c2.SelectedIndex = 0 Then shart = " and code_g='1'  " & shart_bank & "  "


        Dim dt As New DataTable
        ' ShartCodeHesab is spliced in just before salmali, so it has to be empty or end with a
        ' joining operator for the SQL to parse; quotes in t9 are doubled.
        dt = objDbfunctions.FunQry_mali(" select code_h,code_g,code_k,code_m,code_t,name_h,code_t2 from  hasab_kol where " & ShartCodeHesab & " salmali  =" & set_data.id_salmali & shart & " and code_h='" & Replace(Trim(t9.Text), "'", "''") & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)

        ' No match zeroes Tag and the account codes, so the cheque lookups below and in
        ' test_sh_chek run against code 0.
        If dt.Rows.Count < 1 Then
            t9.Tag = 0
            code_g = 0
            code_k = 0
            code_m = 0
            code_t = 0
            code_t2 = 0
            t10.Clear()

        Else
            ' Several accounts share the code and Tag is 1: the code is handed to the search form
            ' as its filter, t9 is emptied (re-entering this handler with an empty code) and the
            ' picker is shown modally.
            If dt.Rows.Count > 1 And t9.Tag = 1 Then
                Form_entakhab_hasab_asli.s3 = " and code_h='" & Replace(Trim(t9.Text), "'", "''") & "'"
                t9.Text = ""
                Form_Search_Hesab.ShowDialog()
            Else
                ' Exactly one row fills the name and codes; with several rows and Tag not 1 the
                ' previous codes are kept.
                If dt.Rows.Count = 1 Then
                    t10.Text = Trim(dt.Rows(0)(5).ToString)
                    code_g = Val(dt.Rows(0)(1).ToString)
                    code_k = Val(dt.Rows(0)(2).ToString)
                    code_m = Val(dt.Rows(0)(3).ToString)
                    code_t = Val(dt.Rows(0)(4).ToString)
                    code_t2 = Val(dt.Rows(0)("code_t2").ToString)
                End If
            End If
            ' On the bank path the account number and branch of the resolved account go to t13 and
            ' t14.
            If code_g > 0 And c2.SelectedIndex = 0 Then
                dt = objDbfunctions.FunQry("SELECT shomare_hesab, name_shobe from p_bank_show  where  salmali ='" & set_data.id_salmali & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and code_g ='" & code_g & " ' and code_k ='" & code_k & " ' and code_m ='" & code_m & " ' and code_t ='" & code_t & " ' and code_t2 ='" & code_t2 & " '", ClsFunction.DataType.DataTable)
                If dt.Rows.Count > 0 Then
                    t13.Text = Trim(dt.Rows(0)(0).ToString)
                    t14.Text = Trim(dt.Rows(0)(1).ToString)
                Else
                    t13.Clear()
                    t14.Clear()
                End If
            End If

            ' Proposes the next cheque number from max_sh_chek and today's date converted to
            ' Shamsi from dRemoteDate.
            If c2.SelectedIndex = 0 And control_shomare_chek Then
                t11.Text = max_sh_chek()
                t12.Text = MiladiToShamsi.tabdil(dRemoteDate.Year, dRemoteDate.Month, dRemoteDate.Day)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns the lowest sh_chek still unused (vazeat 0 or null) for the account in
    ''' code_g..code_t2, the next cheque to write; returns 0 on path 1, with checking off, or when
    ''' the query throws.
    ''' </summary>
    Private Function max_sh_chek() As Decimal
        Dim max As New Decimal

        ' Exit Function leaves max at its default, so the caller gets 0.
        If c2.SelectedIndex = 1 Or control_shomare_chek = False Then Exit Function


        Try

            max = CDec(Val(objDbfunctions.FunQry(" SELECT min(sh_chek)  FROM moror_dasta_chek where  code_gb ='" & code_g & "'  and  code_kb ='" & code_k & "'and code_mb ='" & code_m & "' and  code_tb ='" & code_t & "' and  code_t2b ='" & code_t2 & "'   and  salmali='" & set_data.id_salmali.ToString & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and (vazeat=0 or vazeat is null)", ClsFunction.DataType.Int64).ToString))

            Return max
        Catch ex As Exception
        End Try

        Return max
    End Function

    ''' <summary>
    ''' Locks date, description, type, save and delete once t3 holds a voucher number; otherwise
    ''' nothing changes.
    ''' </summary>
    Private Sub set_sabt()
        If Val(t3.Text) > 0 Then
            t2.Enabled = False
            t7.Enabled = False
            c2.Enabled = False
            ToolStripButton10.Enabled = False
            ToolStripButton11.Enabled = True
            ToolStripButton15.Enabled = True
            ToolStripButton2.Enabled = False
        End If

    End Sub

    Private Sub t3_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles t3.TextChanged

        ' Both 0 and -1 mean no voucher and are shown blank.
        If Trim(t3.Text) = "0" Or Trim(t3.Text) = "-1" Then t3.Clear()


        If Val(t3.Text) <> 0 Or sabtsanad Then

            ' Builds the key linking this record to its voucher lines, e.g. t6 "5", c1 index 2, t4
            ' "7", t1 "12" gives "spa_5_" & set_mah(3) & "_7_12"; this is why those fields are
            ' frozen while an amount is entered.
            noe_atf = Trim("spa_" & Trim(t6.Text) & "_" & DateFunction.set_mah(c1.SelectedIndex + 1).ToString & "_" & Trim(t4.Text) & "_" & Trim(t1.Text))

            Dim dt As New DataTable
            ' Only debit lines (mab_bas > 0), highest voucher number first, so row 0 is the
            ' latest.
            dt = objDbfunctions.FunQry(" SELECT     date_s, sharh_articl, code_h, shomare, dae_ch, vagh  FROM sanad   WHERE     mab_bas > 0  and noe_atf='" & Replace(noe_atf, "'", "''") & "' and salmali ='" & set_data.id_salmali & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  order by  shomare DESC ", ClsFunction.DataType.DataTable)
            If dt.Rows.Count > 0 Then
                ' Assigning t9 first runs its handler, which loads code_g, code_k and code_m read
                ' on the next lines to choose c2.
                t9.Text = Trim(dt.Rows(0)(2).ToString)
                c2.SelectedIndex = 0
                ' Account 1/11/2 selects the cheque path 0, any other account path 1.
                If code_g = 1 And code_k = 11 And code_m = 2 Then c2.SelectedIndex = 0 Else c2.SelectedIndex = 1
                t2.Text = Trim(dt.Rows(0)(0).ToString)
                t7.Text = Trim(dt.Rows(0)(1).ToString)
                t9.Text = Trim(dt.Rows(0)(2).ToString)
                t11.Text = Trim(dt.Rows(0)(3).ToString)
                t12.Text = Trim(dt.Rows(0)(4).ToString)
                t15.Text = Trim(dt.Rows(0)(5).ToString)
            End If
            ' In this state the record can be browsed but not re-entered: entry fields, save and
            ' delete are locked, while ToolStripButton7 and ToolStripButton11 become available.
            t1.Enabled = True
            t2.Enabled = False
            t7.Enabled = False
            c2.Enabled = False
            t9.Enabled = False


            ToolStripButton10.Enabled = False
            ToolStripButton11.Enabled = True
            ToolStripButton15.Enabled = True
            ToolStripButton2.Enabled = False

            BindingNavigatorMoveFirstItem.Enabled = True
            BindingNavigatorMovePreviousItem.Enabled = True
            BindingNavigatorMoveNextItem.Enabled = True
            BindingNavigatorMoveLastItem.Enabled = True

            t11.Enabled = False
            t12.Enabled = False
            t15.Enabled = False

            ToolStripButton7.Enabled = True
            CheckBx3.Enabled = False


        Else


            ToolStripButton7.Enabled = False
            t2.Enabled = True
            t7.Enabled = True
            c2.Enabled = True
            t9.Enabled = True

            CheckBx3.Enabled = True
            ToolStripButton10.Enabled = True
            ToolStripButton11.Enabled = False


            ' Same lock as in t8's handler: with an amount but no voucher the user cannot leave
            ' the record.
            If Val(Replace(t8.Text, ",", "")) > 0 Then
                t1.Enabled = False
                ToolStripButton15.Enabled = False
                BindingNavigatorMoveFirstItem.Enabled = False
                BindingNavigatorMovePreviousItem.Enabled = False
                BindingNavigatorMoveNextItem.Enabled = False
                BindingNavigatorMoveLastItem.Enabled = False
            Else
                t1.Enabled = True
                ToolStripButton15.Enabled = True
                BindingNavigatorMoveFirstItem.Enabled = True
                BindingNavigatorMovePreviousItem.Enabled = True
                BindingNavigatorMoveNextItem.Enabled = True
                BindingNavigatorMoveLastItem.Enabled = True
            End If


            ToolStripButton2.Enabled = True


        End If

        ' Cheque fields are editable only on path 0 with no voucher; that case also reloads
        ' control_shomare_chek from samat, which max_sh_chek and test_sh_chek depend on.
        If c2.SelectedIndex = 0 Then
            If Val(t3.Text) > 0 Then
                t11.Enabled = False
                t12.Enabled = False
                t15.Enabled = False
            Else
                control_shomare_chek = objDbfunctions.FunQry("select kotrol_sh_chek from samat  where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.Byte)
                t11.Enabled = True
                t12.Enabled = True
                t15.Enabled = True
            End If
        Else
            t11.Enabled = False
            t12.Enabled = False
            t15.Enabled = False
        End If

    End Sub
    Private Sub delete()
        ' Deletion runs only while ToolStripButton2 is enabled, which t3's handler turns off once
        ' a voucher exists.
        If Not ToolStripButton2.Enabled Then Exit Sub
        ' These locals shadow the form's code_t, code_m and code_k; they carry t4, t6 and the
        ' month to in_Etelate_mahane, and a True result blocks the delete.
        Dim code_t As Integer = Val(t4.Text)
        Dim code_m As Integer = Val(t6.Text)
        Dim code_k As Double = Val(c1.SelectedIndex + 1)

        If MyRecord.in_Etelate_mahane(code_t, code_m, CInt(code_k.ToString), True, "") Then t6.Focus() : Exit Sub
        ' Answering No cancels the delete.
        If Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات فوق حذف شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then Exit Sub
        Try

            ' Removes the row keyed by t1 within the fiscal year and scope; any error is
            ' swallowed, so a failed delete leaves the form unchanged with no message.
            objDbfunctions.FunQry("delete from p_As_Pardakht_alalhasab where code='" & Val(t1.Text) & "' and salmali ='" & set_data.id_salmali & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ", ClsFunction.DataType.DataTable)
            ToolStripButton15.Enabled = True
            reset()
        Catch ex As Exception

        End Try

    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        delete()

    End Sub


    ''' <summary>
    ''' Returns True when cheque checking does not apply (path 1 or control_shomare_chek off);
    ''' otherwise t11 must match an unused cheque of the account in code_g..code_t2, or a message is
    ''' shown, focus goes to t11 and False is returned.
    ''' </summary>
    Private Function test_sh_chek() As Boolean
        Dim dt As New DataTable
        test_sh_chek = True

        If c2.SelectedIndex = 1 Then Exit Function
        If Not control_shomare_chek Then Exit Function

        dt = objDbfunctions.FunQry(" SELECT sh_chek FROM moror_dasta_chek where  code_gb ='" & code_g & "'  and  code_kb ='" & code_k & "'and code_mb ='" & code_m & "' and  code_tb ='" & code_t & "' and  code_t2b ='" & code_t2 & "'   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'    and   salmali='" & set_data.id_salmali.ToString & "' and sh_chek='" & Val(t11.Text) & "' and (vazeat='0'  or  vazeat is null or vazeat='')", ClsFunction.DataType.DataTable)

        If dt.Rows.Count < 1 Then
            Pmsgbox.ShowMessage(1, "شماره چک قابل استفاده نیست  ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) : t11.Focus() : Return False
        End If

    End Function
End Class
