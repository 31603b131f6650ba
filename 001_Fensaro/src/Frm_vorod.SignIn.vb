Partial Public Class Frm_vorod

    ''' <summary>
    ''' Sign-in: the code in t1 must be an active user (User_Sys.GFaal '0') whose stored password
    ''' (ramze, the password encrypted under "alid" as the user form stores it) matches t3. The
    ''' session then takes the user, marks it in User_Sys.Flag (one session per user: the main
    ''' window closes an older session whose mark no longer matches), hides this window and shows
    ''' the main window on the company the start opened.
    ''' </summary>
    Private Sub ButtonX3_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonX3.Click
        If Trim(t1.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا کد کاربری را وارد نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            t1.Focus()
            Exit Sub
        End If
        Dim dt As New DataTable
        Dim cmd As New SqlClient.SqlCommand("select * from User_Sys where GFaal='0' and code=@code and ramze=@ramze", set_data.con_Sys)
        cmd.Parameters.AddWithValue("@code", Val(t1.Text))
        cmd.Parameters.AddWithValue("@ramze", Encrypt.EncryptText(Trim(t3.Text), "alid"))
        Try
            If set_data.con_Sys.State = ConnectionState.Closed Then set_data.con_Sys.Open()
            Dim da As New SqlClient.SqlDataAdapter(cmd)
            da.Fill(dt)
        Catch ex As Exception
            Pmsgbox.ShowMessage(1, "شبکه به پایگاه داده دسترسی ندارد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End Try
        If dt.Rows.Count < 1 Then
            Pmsgbox.ShowMessage(1, "کد کاربری یا رمز عبور صحیح نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            t3.SelectAll()
            t3.Focus()
            Exit Sub
        End If

        Dim code As Integer = CInt(Val(dt.Rows(0)("code").ToString))
        modPublic.user_name = Trim(t1.Text)
        modPublic.user_pas = Trim(t3.Text)
        modPublic.user_name_sys = Trim(dt.Rows(0)("name").ToString)
        set_data.name_karbar = modPublic.user_name_sys
        set_data.code_karbar = code
        set_data.IdKarbar = CStr(code)
        If dt.Columns.Contains("Flag") Then modPublic.FlagKarbar = CInt(Val(dt.Rows(0)("Flag").ToString)) + 1 Else modPublic.FlagKarbar = 1
        Dim mark As New SqlClient.SqlCommand("update User_Sys set Flag=@flag where code=@code", set_data.con_Sys)
        mark.Parameters.AddWithValue("@flag", modPublic.FlagKarbar)
        mark.Parameters.AddWithValue("@code", code)
        Try
            mark.ExecuteNonQuery()
        Catch ex As Exception
        End Try

        Frm_main.ToolStripStatusLabel19.Text = set_data.name_shercat
        Frm_main.ChekKarbar = True
        Me.Hide()
        Frm_main.Show()
    End Sub
End Class
