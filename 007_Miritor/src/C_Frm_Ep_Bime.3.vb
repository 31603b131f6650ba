' Validates and saves one insurance header row in p_ep_bime_sarbarg, and deletes all insurance
' data, for the person keyed by C_Frm_Etlate_persnel12.TextBox1 plus code_a, code_sh, code_b,
' code_da and code_dy. The qryParams and execParamsTr helpers bind values by position as @p0, @p1
' and so on. sabt checks the inputs, asks for confirmation, then inserts or updates the row for
' the selected type. delete refuses when monthly records exist and otherwise clears three tables
' inside one transaction.
Imports combobox_fensaro.combobox_fensaro

Partial Public Class C_Frm_Ep_Bime
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Its SelectedIndex is stored as mafiat_takmili, both on the saved row and on every other row
    ''' for the same keys.
    ''' </summary>
    Friend WithEvents Combobox_fensaro1 As combobox_fensaro.combobox_fensaro

    Private Function qryParams(ByVal sql As String, ByVal ParamArray values() As Object) As DataTable
        Dim cmd As New SqlClient.SqlCommand(sql, ClsFunction.setcon())
        For i As Integer = 0 To values.Length - 1
            cmd.Parameters.AddWithValue("@p" & i, values(i))
        Next
        Dim table As New DataTable
        Using da As New SqlClient.SqlDataAdapter(cmd)
            da.Fill(table)
        End Using
        Return table
    End Function

    Private Sub execParamsTr(ByVal tr As SqlClient.SqlTransaction, ByVal sql As String, ByVal ParamArray values() As Object)
        Dim cmd As New SqlClient.SqlCommand(sql, tr.Connection, tr)
        For i As Integer = 0 To values.Length - 1
            cmd.Parameters.AddWithValue("@p" & i, values(i))
        Next
        cmd.ExecuteNonQuery()
    End Sub

    Private Function sabt() As Boolean

        Dim cmd As SqlClient.SqlCommand
        Dim flag As Boolean = False


        ' Exit Function returns the Boolean default, so every early exit in sabt reports False.
        If SaveToolStripButton.Enabled = False Then Exit Function

        If Trim(ComboBox2.Text) = "" Then
            ShowMessage(1, "لطفا نوع بیمه را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            ComboBox2.Focus()
            Exit Function
        End If
        ' Finds a row of a different insurance type with the same date. For example, with type 1
        ' selected and the date already stored under type 0, a row comes back and the message
        ' names item 0 of ComboBox2.
        dt = qryParams("SELECT tarikh_bime_shode,noe_bime FROM p_ep_bime_sarbarg where code_p =@p0  and code_a=@p1  and code_sh=@p2 and code_b=@p3 and code_da=@p4 and code_dy=@p5    and noe_bime <>@p6 and tarikh_bime_shode = @p7 ", Trim(C_Frm_Etlate_persnel12.TextBox1.Text), code_a, code_sh, code_b, code_da, code_dy, CStr(Val(ComboBox2.SelectedIndex)), Trim(TextBoxX20.Text))
        ' And does not short-circuit, but the check only blocks when a date was typed.
        If dt.Rows.Count > 0 And Trim(TextBoxX20.Text) <> "" Then
            ShowMessage(1, "تاریخ فوق برای آیتم " & ComboBox2.Items.Item(Val(dt.Rows.Item(0).Item(1).ToString())).ToString & " ثبت شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBoxX20.SelectAll()
            TextBoxX20.Focus()
            Exit Function
        End If
        ' The date is converted by shamsi_to_miliadi.tabdil before IsDate, and an empty date is
        ' allowed.
        If Not IsDate(shamsi_to_miliadi.tabdil(TextBoxX20.Text)) And TextBoxX20.Text <> "" Then
            ShowMessage(1, "لطفا تاریخ را صحیح وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBoxX20.Focus()
            Exit Function
        End If
        ' Types 0 and 1 get a date check against now, and type 3 requires a name. Other indexes
        ' get no extra check here.
        Select Case ComboBox2.SelectedIndex
            Case 0, 1
                If Trim(TextBoxX20.Text) <> "" And Trim(TextBoxX20.Text) <> "//" Then
                    If controle_tarikh_rooz(Trim(TextBoxX20.Text), "بیمه شده", "<=now") = False Then
                        TextBoxX20.Focus()
                        Exit Function
                    End If
                End If
            Case 3
                If Trim(TextBoxX18.Text) = "" Then
                    ShowMessage(1, "لطفا نام بیمه را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    TextBoxX18.Focus()
                    Exit Function
                End If
        End Select

        If ShowMessage(1, "آیا می خواهید اطلاعات فوق ثبت شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then Exit Function


        ' An existing row of the selected type decides between insert and update.
        dt = qryParams("SELECT noe_bime FROM p_ep_bime_sarbarg where code_p =@p0  and code_a=@p1  and code_sh=@p2 and code_b=@p3 and code_da=@p4 and code_dy=@p5    and noe_bime =@p6 ", Trim(C_Frm_Etlate_persnel12.TextBox1.Text), code_a, code_sh, code_b, code_da, code_dy, CStr(Val(ComboBox2.SelectedIndex)))

        cmd = New SqlClient.SqlCommand
        cmd.Connection = ClsFunction.setcon()

        ' Only the insert needs the key columns as values. The parameters it shares with the
        ' update are added after the If.
        If dt.Rows.Count() < 1 Then
            cmd.CommandText = "insert into p_ep_bime_sarbarg(code_p, noe_bime, name_bime, tarikh_bime_shode, shomare_daftarche, sabt" & _
                                ",mafiat_takmili ,  code_a, code_sh, code_b, code_da, code_dy)" & _
                             "values(@code_p, @noe_bime, @name_bime, @tarikh_bime_shode, @shomare_daftarche, @sabt" & _
                             ",@mafiat_takmili ,  @code_a, @code_sh, @code_b, @code_da, @code_dy)"
            cmd.Parameters.AddWithValue("@code_p", Trim(C_Frm_Etlate_persnel12.TextBox1.Text))
            cmd.Parameters.AddWithValue("@code_a", code_a)
            cmd.Parameters.AddWithValue("@code_sh", code_sh)
            cmd.Parameters.AddWithValue("@code_b", code_b)
            cmd.Parameters.AddWithValue("@code_da", code_da)
            cmd.Parameters.AddWithValue("@code_dy", code_dy)
        Else

            ' @noe_bime_old gets the same index as @noe_bime, so the update rewrites the row of
            ' the selected type in place.
            cmd.CommandText = " update p_ep_bime_sarbarg set noe_bime=@noe_bime,name_bime=@name_bime,tarikh_bime_shode=@tarikh_bime_shode, shomare_daftarche=@shomare_daftarche, sabt=@sabt,mafiat_takmili=@mafiat_takmili where  code_p =@code_p  and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy    and noe_bime =@noe_bime_old "
            cmd.Parameters.AddWithValue("@code_p", Trim(C_Frm_Etlate_persnel12.TextBox1.Text))
            cmd.Parameters.AddWithValue("@code_a", code_a)
            cmd.Parameters.AddWithValue("@code_sh", code_sh)
            cmd.Parameters.AddWithValue("@code_b", code_b)
            cmd.Parameters.AddWithValue("@code_da", code_da)
            cmd.Parameters.AddWithValue("@code_dy", code_dy)
            cmd.Parameters.AddWithValue("@noe_bime_old", CStr(Val(ComboBox2.SelectedIndex)))
        End If


        ' Stored as the numeric index, while the lookups above compare it as a string.
        cmd.Parameters.AddWithValue("@noe_bime", Val(ComboBox2.SelectedIndex))
        ' A name is kept only for type 3, and the other types store NULL.
        If ComboBox2.SelectedIndex = 3 Then
            cmd.Parameters.AddWithValue("@name_bime", Trim(TextBoxX18.Text))
        Else
            cmd.Parameters.AddWithValue("@name_bime", DBNull.Value)
        End If
        cmd.Parameters.AddWithValue("@tarikh_bime_shode", Trim(TextBoxX20.Text))
        cmd.Parameters.AddWithValue("@shomare_daftarche", Trim(TextBoxX21.Text))
        cmd.Parameters.AddWithValue("@sabt", 1)
        cmd.Parameters.AddWithValue("@mafiat_takmili", Combobox_fensaro1.SelectedIndex)
        ' Tag keeps the trimmed name as it was saved.
        TextBoxX18.Tag = Trim(TextBoxX18.Text)
        cmd.ExecuteNonQuery()
        ' After the main write, every row for these keys gets sabt='1' and the same
        ' mafiat_takmili, so all insurance types of the person share that value.
        qryParams(" update p_ep_bime_sarbarg set sabt='1',mafiat_takmili=@p0 where code_p =@p1  and code_a=@p2  and code_sh=@p3 and code_b=@p4 and code_da=@p5 and code_dy=@p6  ", CStr(Combobox_fensaro1.SelectedIndex), Trim(C_Frm_Etlate_persnel12.TextBox1.Text), code_a, code_sh, code_b, code_da, code_dy)

        ' Reached only when both writes finished without an exception.
        flag = True


        Return flag
    End Function


    ''' <summary>
    ''' Removes all insurance rows for the current keys after a confirmation, unless monthly records
    ''' for the person exist.
    ''' </summary>
    Private Sub delete()
        If DeleteToolStripButton.Enabled = False Then Exit Sub

        ' The filter uses only code_p, so a monthly record under any other key values still blocks
        ' the delete.
        dt = qryParams("select sal_jari from p_Ev_Etelaate_Mahane where  code_p=@p0  ", Trim(C_Frm_Etlate_persnel12.TextBox1.Text))
        If dt.Rows.Count > 0 Then
            ShowMessage(1, "حذف کلی امکان پذیر نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        If ShowMessage(1, "آیا می خواهید تمامی اطلاعات حذف شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then Exit Sub
        ' Starts as Nothing so the Catch can tell whether a transaction was ever begun.
        Dim tr As SqlClient.SqlTransaction = Nothing
        Try

            ' Child insurance tables are cleared before the p_ep_bime_sarbarg header row. All
            ' deletes run in one transaction, so one that fails undoes the earlier ones.
            tr = ClsFunction.setcon().BeginTransaction()
            execParamsTr(tr, "delete from p_ep_bime_Ejtemai where code_p =@p0  and code_a=@p1  and code_sh=@p2 and code_b=@p3 and code_da=@p4 and code_dy=@p5     ", Trim(C_Frm_Etlate_persnel12.TextBox1.Text), code_a, code_sh, code_b, code_da, code_dy)
            execParamsTr(tr, "delete from p_ep_bime_darmani where code_p =@p0  and code_a=@p1  and code_sh=@p2 and code_b=@p3 and code_da=@p4 and code_dy=@p5     ", Trim(C_Frm_Etlate_persnel12.TextBox1.Text), code_a, code_sh, code_b, code_da, code_dy)
            execParamsTr(tr, "delete from p_ep_bime_sarbarg where code_p =@p0  and code_a=@p1  and code_sh=@p2 and code_b=@p3 and code_da=@p4 and code_dy=@p5    ", Trim(C_Frm_Etlate_persnel12.TextBox1.Text), code_a, code_sh, code_b, code_da, code_dy)
            tr.Commit()
            ' Runs only after a successful commit; the form is then cleared and type 0 is selected
            ' again.
            reset()


            ComboBox2.SelectedItem = ComboBox2.Items.Item(0)
        Catch ex As Exception
            ' After a commit or rollback, Connection is Nothing, so an error in reset after the
            ' commit skips the rollback.
            If tr IsNot Nothing AndAlso tr.Connection IsNot Nothing Then tr.Rollback()
            ' Every exception, whatever its cause, shows this same message.
            ShowMessage(1, " اطلاعات فوق استفاده شده و قابل حذف نمی باشد ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try
    End Sub


End Class
