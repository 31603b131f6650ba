' Manages fiscal-period records for one scope. The scope is given by the five public code fields,
' and the user-entered period code sits in TextBoxX1. Saving either hands off to SaveAll or to
' sabt, depending on CheckBox1. Deletion runs a fixed chain of guards (permission, other open
' users, existence, linked payroll documents, two confirmations), then attempts a database backup,
' calls del_salmali and cleans up the form-flag row and current-period display. When the scope has
' no periods left, its bank, branch and related rows are removed too. Option Compare Text makes
' the string equality tests below case-insensitive.
Option Compare Text

Partial Public Class Form_salmali
    Inherits System.Windows.Forms.Form

    Friend WithEvents ToolStripButton4 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents TextBoxX1 As fensaroTexbox.TextboxX_fensaro
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox

    ''' <summary>
    ''' Shared result holder that del reuses for both the existence check and the remaining-periods
    ''' check.
    ''' </summary>
    Dim dtab As DataTable
    ''' <summary>
    ''' The five scope codes filter every sal_mali, sanad2, bank, shobe and amzakonadegan query in
    ''' del, so they must be set before deletion runs.
    ''' </summary>
    Public code_a As String
    Public code_sh As String
    Public code_b As String
    Public code_da As String
    Public code_dy As String
    Dim alldeh As Boolean

    ''' <summary>
    ''' Doubles each single quote so a value can sit inside a quoted SQL literal, e.g. O'K becomes
    ''' O''K.
    ''' </summary>
    Private Shared Function SqlText(ByVal value As String) As String
        Return Replace(value, "'", "''")
    End Function
   
    ''' <summary>
    ''' ذخیره  کردن اطلاعات
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub SaveToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveToolStripButton.Click
        ' When the box is checked, SaveAll handles the save and sabt is skipped; alldeh is reset
        ' only on the sabt path.
        If CheckBox1.Checked Then
            SaveAll()
            Exit Sub
        End If
        alldeh = False
        sabt()
    End Sub
    Private Sub del()
        ' The guards run in order, and any failure returns before anything is changed: button
        ' enabled, then delete permission.
        If Not ToolStripButton4.Enabled Then Exit Sub
        If Not set_data.TestDelete("اطلاعات پایه", "مدیریت سال مالی") Then Exit Sub
        ' In Dehyari mode, deleting the globally selected period clears it first; any exception
        ' here is ignored so deletion continues.
        Try
            If set_data.NoeBarname = "Dehyari" Then
                If Bravara.ClsFunction.IdSalmali = Trim(TextBoxX1.Text) Then
                    Bravara.ClsFunction.IdSalmali = 0
                    Bravara.ClsFunction.NameSalmali = ""
                End If
            End If
        Catch ex As Exception
        End Try
        Dim dt_k As New System.Data.DataTable
        ' Finds main-form flag rows held by other users; set_data.code is concatenated without
        ' quotes.
        dt_k = objDbfunctions.FunQry_sys(" select * from FrmFlagShow where FrmName='Frm_main'  and   CodeKarbar <>" & set_data.code & "  ", ClsFunction.DataType.DataTable)
        If dt_k.Rows.Count > 0 Then
            Dim namekar As String = ""
            ' Joins the user names with " / ", so rows A and B give "A / B" in the message, and
            ' the delete stops.
            For is_file As Integer = 0 To dt_k.Rows.Count - 1
                If is_file = 0 Then
                    namekar = Trim(dt_k.Rows(is_file)("NameKarbar").ToString)
                Else
                    namekar = namekar & " / " & Trim(dt_k.Rows(is_file)("NameKarbar").ToString())
                End If
            Next
            Pmsgbox.ShowMessage(1, "نرم افزار فوق توسط کاربر " & namekar & " باز شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        If Trim(TextBoxX1.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا کد دوره را وارد نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBoxX1.Focus()
            Exit Sub
        End If
        ' The period must exist within this form's scope, or deletion stops with a message.
        dtab = objDbfunctions.FunQry("SELECT code from sal_mali  where code ='" & Replace(Trim(TextBoxX1.Text), "'", "''") & "'and code_a='" & SqlText(code_a) & "'  and code_sh='" & SqlText(code_sh) & "' and code_b='" & SqlText(code_b) & "' and code_da='" & SqlText(code_da) & "' and code_dy='" & SqlText(code_dy) & "'", ClsFunction.DataType.DataTable)
        If dtab.Rows.Count < 1 Then
            Pmsgbox.ShowMessage(1, "کد دوره " & TextBoxX1.Text & " موجود نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBoxX1.Focus()
            Exit Sub
        End If
        Dim dtablink As New DataTable
        ' In SQL LIKE the underscore matches any one character, so 'shr_%' needs at least one
        ' character after shr. Any matching sanad2 row for this period blocks deletion.
        dtablink = objDbfunctions.FunQry(" select code_s from sanad2  where salmali='" & Replace(Trim(TextBoxX1.Text), "'", "''") & "' and  ( (noe_atf like 'shr_%') or (noe_atf like '%sph_%') or (noe_atf like '%spv_%')  or  (noe_atf like '%svk_%') or  (noe_atf like '%spa_%') ) and  code_a='" & SqlText(code_a) & "'  and code_sh='" & SqlText(code_sh) & "' and code_b='" & SqlText(code_b) & "' and code_da='" & SqlText(code_da) & "' and code_dy='" & SqlText(code_dy) & "'  ", ClsFunction.DataType.DataTable)
        If dtablink.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "برای سال مالی فوق سند حقوق دستمزد ثبت شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        ' Both prompts must be answered Yes; either No ends the method.
        If Not Pmsgbox.ShowMessage(1, "آیا می خواهید کد " & TextBoxX1.Text & " حذف شود؟", "پیغام ", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = DialogResult.Yes Then Exit Sub
        If Not Pmsgbox.ShowMessage(1, "با حذف اطلاعات سال مالی حاضر نمی توان  بازیابی کرد. موافقید؟", "پیغام ", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = DialogResult.Yes Then Exit Sub

        ' Any failure while building or running the backup is swallowed, so del_salmali still runs
        ' even when no backup file was written.
        Try
            Dim sqlNewDB As String = ""
            If set_data.name_shercat = "سازمان نمونه" Then
                If Not ClsFunction.ServerHost(Fensaro.set_data.con.DataSource) = My.Computer.Name Then
                    ' The server's host is the DataSource text before the first backslash, or all
                    ' of it when there is none; a local alias counts as this computer. If that
                    ' host is not this computer, the file is written to its share by UNC path. The
                    ' date parts read characters 1–4, 6–7 and 9–10 of date_roze, so "yyyy?mm?dd"
                    ' gives "yyyy_mm_dd".
                    sqlNewDB = "Backup Database " & set_data.DatabaseName & " to Disk='\\" & ClsFunction.ServerHost(Fensaro.set_data.con.DataSource) & "\backup_dataMali\Sys\" & "DeleteSalMali" & Replace(Me.TextBoxX1.Text, "'", "''") & "_" & set_data.code_dy & "_" & set_data.DatabaseName & "_" & Mid(set_data.date_roze, 1, 4) & "_" & Mid(set_data.date_roze, 6, 2) & "_" & Mid(set_data.date_roze, 9, 2) & "-" & Form_Main_mali_a1.info.Hour & "`" & Form_Main_mali_a1.m & "`" & Form_Main_mali_a1.s & ".bak'"
                Else
                    ' On the local host the file goes under set_data.buffer instead of a UNC
                    ' share. The name reads DeleteSalMali, period code, code_dy, database name,
                    ' the date parts, then hour`m`s, with a .bak extension.
                    sqlNewDB = "Backup Database " & set_data.DatabaseName & " to Disk='" & set_data.buffer & "\backup_dataMali\Sys\" & "DeleteSalMali" & Replace(Me.TextBoxX1.Text, "'", "''") & "_" & set_data.code_dy & "_" & set_data.DatabaseName & "_" & Mid(set_data.date_roze, 1, 4) & "_" & Mid(set_data.date_roze, 6, 2) & "_" & Mid(set_data.date_roze, 9, 2) & "-" & Form_Main_mali_a1.info.Hour & "`" & Form_Main_mali_a1.m & "`" & Form_Main_mali_a1.s & ".bak'"
                End If
            Else
                ' Same choice as above, but using the backup_data folder instead of
                ' backup_dataMali.
                If Not ClsFunction.ServerHost(Fensaro.set_data.con.DataSource) = My.Computer.Name Then
                    sqlNewDB = "Backup Database " & set_data.DatabaseName & " to Disk='\\" & ClsFunction.ServerHost(Fensaro.set_data.con.DataSource) & "\backup_data\Sys\" & "DeleteSalMali" & Replace(Me.TextBoxX1.Text, "'", "''") & "_" & set_data.code_dy & "_" & set_data.DatabaseName & "_" & Mid(set_data.date_roze, 1, 4) & "_" & Mid(set_data.date_roze, 6, 2) & "_" & Mid(set_data.date_roze, 9, 2) & "-" & Form_Main_mali_a1.info.Hour & "`" & Form_Main_mali_a1.m & "`" & Form_Main_mali_a1.s & ".bak'"
                Else
                    sqlNewDB = "Backup Database " & set_data.DatabaseName & " to Disk='" & set_data.buffer & "\backup_data\Sys\" & "DeleteSalMali" & Replace(Me.TextBoxX1.Text, "'", "''") & "_" & set_data.code_dy & "_" & set_data.DatabaseName & "_" & Mid(set_data.date_roze, 1, 4) & "_" & Mid(set_data.date_roze, 6, 2) & "_" & Mid(set_data.date_roze, 9, 2) & "-" & Form_Main_mali_a1.info.Hour & "`" & Form_Main_mali_a1.m & "`" & Form_Main_mali_a1.s & ".bak'"
                End If
            End If

            ' Runs on the shared connection as-is; if it is not open, the resulting exception
            ' lands in the Catch above.
            Dim cmd = New SqlClient.SqlCommand(sqlNewDB, Fensaro.set_data.con)
            cmd.ExecuteNonQuery()
        Catch ex As Exception
        End Try
        ' del_salmali is called only after the backup attempt.
        del_salmali()
        ' Clears this user's FormMali flag for the period, scoped by set_data's codes rather than
        ' this form's public fields.
        objDbfunctions.FunQry_sys(" delete from  FrmFlag where  CodeKarbar='" & set_data.code & "' and  FrmName='FormMali' and  salmali='" & Replace(TextBoxX1.Text, "'", "''") & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "'  and  code_b='" & set_data.code_b & "'  and code_da='" & set_data.code_da & "' and  code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        ' If the deleted period is the current one, the main form's period box and name are
        ' blanked.
        If Trim(TextBoxX1.Text) = Trim(CStr(set_data.id_salmali)) Then
            Form_Main_mali_a1.ToolStripTextBox5.Text = ""
            set_data.NameSalmali = ""
        End If
        ' The display is refreshed and the entry fields are reset before the scope is checked for
        ' leftover periods.
        db_show()
        new1()
        dtab = objDbfunctions.FunQry("SELECT code from sal_mali  where  code_a='" & SqlText(code_a) & "'  and code_sh='" & SqlText(code_sh) & "' and code_b='" & SqlText(code_b) & "' and code_da='" & SqlText(code_da) & "' and code_dy='" & SqlText(code_dy) & "'", ClsFunction.DataType.DataTable)
        ' Only when no period remains for the scope are its bank, shobe and amzakonadegan rows
        ' deleted as well.
        If dtab.Rows.Count < 1 Then
            objDbfunctions.FunQry(" delete from bank where  code_a='" & SqlText(code_a) & "'  and code_sh='" & SqlText(code_sh) & "' and code_b='" & SqlText(code_b) & "' and code_da='" & SqlText(code_da) & "' and code_dy='" & SqlText(code_dy) & "'", ClsFunction.DataType.DataTable)
            objDbfunctions.FunQry(" delete from shobe where  code_a='" & SqlText(code_a) & "'  and code_sh='" & SqlText(code_sh) & "' and code_b='" & SqlText(code_b) & "' and code_da='" & SqlText(code_da) & "' and code_dy='" & SqlText(code_dy) & "'", ClsFunction.DataType.DataTable)
            objDbfunctions.FunQry(" delete from amzakonadegan where  code_a='" & SqlText(code_a) & "'  and code_sh='" & SqlText(code_sh) & "' and code_b='" & SqlText(code_b) & "' and code_da='" & SqlText(code_da) & "' and code_dy='" & SqlText(code_dy) & "'", ClsFunction.DataType.DataTable)

        End If


    End Sub
End Class
