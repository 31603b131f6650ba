' Handles deleting and editing a fiscal-year record in p_sal_mali for the current scope, which is
' set by the shared code_a, code_sh, code_b, code_da and code_dy values that every query filters
' on. Delete runs a chain of blocking checks, then asks for confirmation, attempts a server-side
' database backup, and removes the record along with its matching sanad1 and sanad2 rows. Edit
' checks whether payroll exists for the year, whether the record still exists, and whether another
' user holds a FrmFlagShow lock. It then claims the record in FrmFlag, marks it unsaved and
' switches the form controls into editing mode through set_sabt_edit. Both procedures reuse the
' shared dt table for their successive queries.
Imports System.Data.sqlclient
Imports Fensaro
Imports fensaro.modPublic

Partial Public Class A_Frm_sal_mali
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shared result table for delete and edit; each FunQry call overwrites it, so a result must be
    ''' read before the next query runs.
    ''' </summary>
    Dim dt As DataTable
    Private Sub delete()
        ' Returns early when the button is disabled, so a call from any other trigger respects the
        ' same state as the toolbar; edit does the same with its own button.
        If deleteToolStripButton.Enabled = False Then Exit Sub
        Dim dt1 As New DataTable
        ' Looks in the system database for users other than code_karbar who have Frm_main open;
        ' code_karbar is concatenated unquoted, as a number.
        dt1 = objDbfunctions.FunQry_sys(" select * from FrmFlagShow where FrmName='Frm_main'  and   CodeKarbar <>" & code_karbar & "  ", ClsFunction.DataType.DataTable)
        If dt1.Rows.Count > 0 Then
            Dim msg As String = ""

            ' Joins the user names with " / ", adding no separator before the first; two rows
            ' named A and B give "A / B".
            For i As Integer = 0 To dt1.Rows.Count - 1
                If i = 0 Then
                    msg = Trim(dt1.Rows(i).Item("NameKarbar").ToString)
                Else
                    msg = msg & " / " & Trim(dt1.Rows(i).Item("NameKarbar").ToString)
                End If

            Next
            ' A delete is refused whenever any other user has the main form open, and the message
            ' names those users.
            Pmsgbox.ShowMessage(1, "نرم افزار فوق توسط کاربر " & msg & " باز شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        ' An empty or whitespace-only code stops the delete before any further database work and
        ' returns focus to the code box.
        If Trim(TextBoxX1.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا کد را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBoxX1.Focus()
            Exit Sub
        End If

        ' When delete_t_chek returns False this method exits with no message of its own.
        If delete_t_chek() = False Then Exit Sub

        ' Blocks the delete if sanad2 holds voucher lines for this year whose noe_atf matches any
        ' of the listed patterns; salmali is compared as trimmed text with quotes doubled, while
        ' the p_sal_mali queries use Val.
        dt = objDbfunctions.FunQry(" select code_s from sanad2  where salmali='" & Trim(TextBoxX1.Text).Replace("'", "''") & "' and  ( (noe_atf like 'shr_%') or (noe_atf like '%sph_%') or (noe_atf like '%spv_%')  or  (noe_atf like '%svk_%') or  (noe_atf like '%spa_%') or  (noe_atf like '%spm_%') ) and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "برای سال مالی فوق سند حقوق دستمزد ثبت شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        ' Confirmation is asked only after the blocking checks pass, and answering No leaves
        ' everything untouched.
        If Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات فوق حذف شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then Exit Sub

        ' A year that another p_sal_mali row points to through code_sale_gabl cannot be deleted;
        ' Val turns "12a" into 12 and non-numeric text into 0.
        dt = objDbfunctions.FunQry("SELECT code FROM p_sal_mali where code_sale_gabl ='" & Val(TextBoxX1.Text) & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, " اطلاعات فوق استفاده شده و قابل حذف نمی باشد ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        Else
            ' A failed backup only shows a message; control still falls through to the delete
            ' block below.
            Try
                Dim bkup As String = ""

                ' The folder is backup_dataMali when name_shercat equals one specific value and
                ' backup_data otherwise; a UNC path to the server host is used when that host
                ' differs from this machine's name, and set_data.buffer is used when they match.
                If name_shercat = "شهرداری صوفیان" Then
                    If calriro.ClsFunction.ServerHost(con.DataSource) <> My.Computer.Name Then

                        ' The date parts come from date_roze: Mid at 1 for 4, 6 for 2 and 9 for 2
                        ' skip the separators at positions 5 and 8, and the time parts are joined
                        ' with backticks.
                        bkup = "Backup Database " & DatabaseName & " to Disk='\\" & calriro.ClsFunction.ServerHost(con.DataSource) & "\backup_dataMali\Sys\DeleteSalMaliP_" & TextBoxX1.Text.Replace("'", "''") & "_" & code_dy & "_" & DatabaseName & "_" & Mid(date_roze, 1, 4) & "_" & Mid(date_roze, 6, 2) & "_" & Mid(date_roze, 9, 2) & "-" & Frm_Main_payroll.info.Hour & "`" & Frm_Main_payroll.m & "`" & Frm_Main_payroll.s & ".bak'"
                    Else

                        bkup = "Backup Database " & DatabaseName & " to Disk='" & set_data.buffer & "\backup_dataMali\Sys\DeleteSalMaliP_" & TextBoxX1.Text.Replace("'", "''") & "_" & code_dy & "_" & DatabaseName & "_" & Mid(date_roze, 1, 4) & "_" & Mid(date_roze, 6, 2) & "_" & Mid(date_roze, 9, 2) & "-" & Frm_Main_payroll.info.Hour & "`" & Frm_Main_payroll.m & "`" & Frm_Main_payroll.s & ".bak'"
                    End If
                Else
                    If calriro.ClsFunction.ServerHost(con.DataSource) <> My.Computer.Name Then

                        bkup = "Backup Database " & DatabaseName & " to Disk='\\" & calriro.ClsFunction.ServerHost(con.DataSource) & "\backup_data\Sys\DeleteSalMaliP_" & TextBoxX1.Text.Replace("'", "''") & "_" & code_dy & "_" & DatabaseName & "_" & Mid(date_roze, 1, 4) & "_" & Mid(date_roze, 6, 2) & "_" & Mid(date_roze, 9, 2) & "-" & Frm_Main_payroll.info.Hour & "`" & Frm_Main_payroll.m & "`" & Frm_Main_payroll.s & ".bak'"
                    Else

                        bkup = "Backup Database " & DatabaseName & " to Disk='" & set_data.buffer & "\backup_data\Sys\DeleteSalMaliP_" & TextBoxX1.Text.Replace("'", "''") & "_" & code_dy & "_" & DatabaseName & "_" & Mid(date_roze, 1, 4) & "_" & Mid(date_roze, 6, 2) & "_" & Mid(date_roze, 9, 2) & "-" & Frm_Main_payroll.info.Hour & "`" & Frm_Main_payroll.m & "`" & Frm_Main_payroll.s & ".bak'"
                    End If

                End If
                ' BACKUP DATABASE runs on the existing connection con, and SQL Server writes the
                ' file from the server's side, which is why a remote server gets a UNC path.
                Dim sqlcmscript As New SqlCommand(bkup, con)
                sqlcmscript.ExecuteNonQuery()

            Catch ex As Exception

                Pmsgbox.ShowMessage(1, "تهیه نسخه پشتیبان انجام نشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            End Try
            Try

                ' delete_k_pay runs before the row deletions, and each delete is its own FunQry
                ' call; an exception at any point skips the remaining steps and shows the in-use
                ' message.
                delete_k_pay()


                objDbfunctions.FunQry("delete from p_sal_mali where code='" & Val(TextBoxX1.Text) & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'    and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
                ' Voucher headers in sanad1 are removed before sanad2 because the subquery takes
                ' their code_s values from sanad2; reversing the order would match nothing.
                objDbfunctions.FunQry(" delete from sanad1 where   salmali='" & Trim(TextBoxX1.Text).Replace("'", "''") & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and code_s in (select code_s from sanad2 where   salmali='" & Trim(TextBoxX1.Text).Replace("'", "''") & "' and ( (noe_atf like 'shr_%') or (noe_atf like '%sph_%') or (noe_atf like '%spv_%')  or  (noe_atf like '%svk_%') or  (noe_atf like '%spa_%') )  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "')", ClsFunction.DataType.DataTable)
                objDbfunctions.FunQry(" delete from sanad2 where   salmali='" & Trim(TextBoxX1.Text).Replace("'", "''") & "' and ( (noe_atf like 'shr_%') or (noe_atf like '%sph_%') or (noe_atf like '%spv_%')  or  (noe_atf like '%svk_%') or  (noe_atf like '%spa_%') )  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)
                ' If the deleted year is the currently selected one, the status label is cleared
                ' and id_salmali and DateSalentekhabi are reset to 0.
                If Val(TextBoxX1.Text) = id_salmali Then
                    Frm_Main_payroll.ToolStripTextBox5.Text = "سال مالی :   "
                    id_salmali = 0
                    DateSalentekhabi = 0
                End If

                reset()

            Catch ex As Exception
                Pmsgbox.ShowMessage(1, " اطلاعات فوق استفاده شده و قابل حذف نمی باشد ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            End Try
        End If

    End Sub
    Private Sub edit()
        If EditToolStripButton.Enabled = False Then Exit Sub
        ' Editing is refused when p_M_Mohasebe_Hogog has rows whose sal_jari equals the first four
        ' characters of the trimmed TextBoxX3 text.
        dt = objDbfunctions.FunQry("select  sal_jari from  p_M_Mohasebe_Hogog where sal_jari ='" & Mid(Trim(TextBoxX3.Text), 1, 4).Replace("'", "''") & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "برای سال مالی فوق حقوق ثبت شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        If Trim(TextBoxX1.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا کد را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBoxX1.Focus()
            Exit Sub
        End If
        ' A missing row means another user has deleted the record, so the form is reset instead of
        ' being edited.
        dt = objDbfunctions.FunQry("SELECT code FROM p_sal_mali where code ='" & Val(TextBoxX1.Text) & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count < 1 Then
            Pmsgbox.ShowMessage(1, " اطلاعات فوق توسط کاربر دیگری حذف شده است ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            reset()
            Exit Sub
        End If

        ' Looks for another user's lock on this form and code with salmali '0'; only the first
        ' row's NameKarbar is shown.
        dt = objDbfunctions.FunQry_sys(" select * from FrmFlagShow where FrmName='" & Me.Name.Trim & "'  and   CodeKarbar <>" & code_karbar & " and code =" & Val(TextBoxX1.Text) & " and salmali='0' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "اطلاعات فوق توسط کاربر " & Trim(dt.Rows(0).Item("NameKarbar").ToString) & " باز شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        If Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات فوق اصلاح شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then Exit Sub

        ' The same lock check is repeated after the confirmation dialog, because another user may
        ' claim the record while the dialog is open.
        dt = objDbfunctions.FunQry_sys(" select * from FrmFlagShow where FrmName='" & Me.Name.Trim & "'  and   CodeKarbar <>" & code_karbar & " and code =" & Val(TextBoxX1.Text) & " and salmali='0' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "اطلاعات فوق توسط کاربر " & Trim(dt.Rows(0).Item("NameKarbar").ToString) & " باز شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If


        ' Claims the record by inserting into FrmFlag with the same keys that the FrmFlagShow
        ' checks filter on.
        objDbfunctions.FunQry_sys(" insert into FrmFlag (  CodeKarbar, FrmName, code, salmali, code_a, code_sh, code_b, code_da, code_dy)values('" & code_karbar & "','" & Me.Name.Trim & "','" & Val(TextBoxX1.Text) & "','0','" & code_a & "','" & code_sh & "','" & code_b & "','" & code_da & "','" & code_dy & "')", ClsFunction.DataType.DataTable)

        ' Sets sabt to '0' and flag to '1' on the record before the form switches to editing.
        objDbfunctions.FunQry("update p_sal_mali set sabt='0',flag='1' where code='" & Val(TextBoxX1.Text) & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)

        set_sabt_edit()
        TextBoxX2.Focus()


    End Sub
    ''' <summary>
    ''' Puts the form into editing state: the code and ComboBox1 are locked, save is enabled, new
    ''' and edit are disabled, and TextBoxX2 to TextBoxX4 are editable.
    ''' </summary>
    Private Sub set_sabt_edit()
        TextBoxX1.Enabled = False
        SaveToolStripButton.Enabled = True
        ' Delete is enabled only for the highest code in the scope; with codes 1, 2 and 3, editing
        ' 3 enables it and editing 2 disables it.
        If Val(TextBoxX1.Text) <> Val(objDbfunctions.FunQry("SELECT max(code) as [max] FROM p_sal_mali  where code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.Integer)) Then
            deleteToolStripButton.Enabled = False
        Else
            deleteToolStripButton.Enabled = True
        End If
        EditToolStripButton.Enabled = False
        NewToolStripButton.Enabled = False
        TextBoxX2.Enabled = True
        TextBoxX3.Enabled = True
        TextBoxX4.Enabled = True
        ComboBox1.Enabled = False
    End Sub

End Class
