''' <summary>
''' Edits the username and password stored on one row of p_etlate_persnel. The row is identified by
''' the personnel code in C_Frm_Etlate_persnel12.TextBox1 together with the five codes held in
''' set_data. On load the two text boxes are filled from that row, or with suggested values when no
''' row matches. sabt validates the entries, rejects a username already held by a different code_p,
''' asks for confirmation, runs the update and closes the form. The save button and the F4 key both
''' route to sabt, while Enter, Left and Up move focus between the boxes and the save button.
''' </summary>
Public Class C_Frm_Ep_User
    Dim dt As New DataTable
    Public code_keshvar As Integer
    Private Sub sabt()
        ' Returning here when the button is disabled makes the F4 shortcut obey the same
        ' enablement as the save button.
        If SaveToolStripButton.Enabled = False Then Exit Sub
        ' Both checks compare the trimmed text, so a whitespace-only entry counts as empty and
        ' focus returns to that box.
        If Trim(tt1.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا نام کاربری را وارد کنید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            tt1.Focus()
            Exit Sub
        End If
        If Trim(tt2.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا کلمه عبور را وارد کنید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            tt2.Focus()
            Exit Sub
        End If
        If tt1.Text.Trim <> "" Then
            ' Only code_p and UserName are filtered, so a name held by any other code_p anywhere
            ' in the table blocks the save. For example, if "ali" belongs to code_p 5 and code_p 7
            ' is being edited, one row comes back and the save is refused.
            Dim cmdCheck As New SqlClient.SqlCommand(" select code_mali from p_etlate_persnel where   code_p <>@code_p and  UserName =@UserName   ", ClsFunction.setcon())
            cmdCheck.Parameters.AddWithValue("@code_p", Trim(C_Frm_Etlate_persnel12.TextBox1.Text))
            cmdCheck.Parameters.AddWithValue("@UserName", Trim(tt1.Text))
            dt = New DataTable
            Dim daCheck As New SqlClient.SqlDataAdapter(cmdCheck)
            daCheck.Fill(dt)
            If dt.Rows.Count > 0 And Trim(tt1.Text) <> "" Then
                Pmsgbox.ShowMessage(1, "نام کاربری فوق قبلا ثبت شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                tt1.Focus()
                Exit Sub
            End If
        End If
        ' Answering No leaves the form open with the typed values intact.
        If Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات فوق ثبت شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then Exit Sub
        Dim cmd As New SqlClient.SqlCommand
        cmd.Connection = ClsFunction.setcon()
        ' The WHERE clause uses the same six keys as the load query, so the update targets the row
        ' that was displayed. If no such row exists, zero rows change, yet the form still closes.
        cmd.CommandText = " update p_etlate_persnel set  UserName=@UserName,Pas=@Pas  where code_p=@code_p  and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy  "
        cmd.Parameters.AddWithValue("@UserName", Trim(tt1.Text))
        cmd.Parameters.AddWithValue("@Pas", Trim(tt2.Text))
        cmd.Parameters.AddWithValue("@code_p", Trim(C_Frm_Etlate_persnel12.TextBox1.Text))
        cmd.Parameters.AddWithValue("@code_a", set_data.code_a)
        cmd.Parameters.AddWithValue("@code_sh", set_data.code_sh)
        cmd.Parameters.AddWithValue("@code_b", set_data.code_b)
        cmd.Parameters.AddWithValue("@code_da", set_data.code_da)
        cmd.Parameters.AddWithValue("@code_dy", set_data.code_dy)
        cmd.ExecuteNonQuery()

        Me.Close()
    End Sub
    Private Sub tt1_KeyDown(sender As Object, e As KeyEventArgs) Handles tt1.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Left Then tt2.Focus()
    End Sub
    Private Sub tt2_KeyDown(sender As Object, e As KeyEventArgs) Handles tt2.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Left Then
            e.Handled = True
            ' A tool strip button is not itself a control, so focus is first given to its
            ' containing navigator before the button is selected. Marking the key handled stops
            ' its further processing.
            Me.ActiveControl = BindingNavigator1
            SaveToolStripButton.Select()
        End If
        If e.KeyCode = Keys.Up Then
            e.Handled = True
            tt1.Focus()
        End If
    End Sub
    Private Sub Form_Ep_Sayer_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
    End Sub

    Private Sub Form_Ep_Sayer_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim cmdLoad As New SqlClient.SqlCommand("SELECT DateG_fal,UserName,Pas from p_etlate_persnel where code_p=@code_p   and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy  ", ClsFunction.setcon())
        cmdLoad.Parameters.AddWithValue("@code_p", Trim(C_Frm_Etlate_persnel12.TextBox1.Text))
        cmdLoad.Parameters.AddWithValue("@code_a", set_data.code_a)
        cmdLoad.Parameters.AddWithValue("@code_sh", set_data.code_sh)
        cmdLoad.Parameters.AddWithValue("@code_b", set_data.code_b)
        cmdLoad.Parameters.AddWithValue("@code_da", set_data.code_da)
        cmdLoad.Parameters.AddWithValue("@code_dy", set_data.code_dy)
        dt = New DataTable
        Dim daLoad As New SqlClient.SqlDataAdapter(cmdLoad)
        daLoad.Fill(dt)
        ' Columns are read by position: index 1 is UserName and index 2 is Pas, while DateG_fal at
        ' index 0 is fetched but not used here.
        If dt.Rows.Count > 0 Then
            tt1.Text = Trim(dt.Rows(0)(1).ToString)
            tt2.Text = Trim(dt.Rows(0)(2).ToString)
        Else

            ' With no matching row, the other form's TextBox10 text and the literal "123456" are
            ' offered as starting values, and nothing is written until sabt runs.
            tt1.Text = C_Frm_Etlate_persnel12.TextBox10.Text
            tt2.Text = "123456"

        End If
    End Sub

    Private Sub SaveToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveToolStripButton.Click
        sabt()
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton9.Click
        Me.Close()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub
    Private Sub Form_Ep_Sayer_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        tt1.Focus()
    End Sub

    Private Sub Form_Ep_Sayer_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' F10 is only marked handled, and Enter skips the Select entirely. F4 is the one key here
        ' that triggers a save.
        If e.KeyCode = Keys.F10 Then e.Handled = True
        If e.KeyCode <> Keys.Enter Then
            Select Case e.KeyCode
                Case Windows.Forms.Keys.F4
                    sabt()
            End Select
        End If

    End Sub
End Class
