' Option Compare Text makes VB string comparisons such as Trim(TextBox1.Text) = ""
' case-insensitive for this file. The code moves TextBox1 between document numbers (code_s) stored
' in Sanad1Del and copies and pastes rows of Sanad2Del within a document. Every query is narrowed
' by id_salmali and by code_a, code_sh, code_b, code_da and code_dy, which the file only reads.
' Each navigation button runs one MIN or MAX query and writes the number it finds into TextBox1.
' Copy and paste share copy_code_s and copy_r: copy fills them, and paste reads the stored row,
' renumbers the rows below the current one, inserts the copy, reloads through db_show, clears the
' values and writes a log row to g_karbaran.
Option Compare Text
Imports System.Data.SqlClient

Partial Public Class Form_sanad_ha1Del
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Steps back: finds the largest code_s below the current number. When TextBox1 is blank, the
    ''' bound comes from max_cod() instead. MAX over no matching rows still returns one row holding
    ''' NULL, so Rows(0) always exists, and the DBNull check keeps the current number when there is
    ''' no earlier document.
    ''' </summary>
    Private Sub ToolStripButton8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton8.Click
        Try
            ' Commits any pending cell edit before the document number changes. Errors from that
            ' commit are swallowed so that navigation still runs.
            DataGridView1.EndEdit()
        Catch ex As Exception
        End Try

        Dim da As New SqlDataAdapter
        Dim ds As New DataSet
        da.SelectCommand = New SqlCommand
        da.SelectCommand.Connection = ClsFunction.setcon()

        If Trim(TextBox1.Text) = "" Then
            da.SelectCommand.CommandText = "SELECT max(code_s) FROM  Sanad1Del  where  code_s < '" & max_cod() & "' and salmali='" & id_salmali & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'"
        Else
            da.SelectCommand.CommandText = "SELECT max(code_s) FROM  Sanad1Del  where  code_s < @code_s and salmali='" & id_salmali & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'"
            da.SelectCommand.Parameters.AddWithValue("@code_s", TextBox1.Text)
        End If

        da.SelectCommand.CommandType = CommandType.Text
        da.Fill(ds, "sanad")
        If Not IsDBNull(ds.Tables("sanad").Rows(0).Item(0)) Then
            TextBox1.Text = ds.Tables("sanad").Rows(0).Item(0)
        End If
        ds = Nothing
    End Sub

    ''' <summary>
    ''' Steps forward: finds the smallest code_s above the number in TextBox1. MIN returns NULL when
    ''' no larger number exists, and TextBox1 then keeps its value.
    ''' </summary>
    Private Sub ToolStripButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click
        Try
            DataGridView1.EndEdit()
        Catch ex As Exception
        End Try

        Dim da As New SqlDataAdapter
        Dim ds As New DataSet
        da.SelectCommand = New SqlCommand
        da.SelectCommand.Connection = ClsFunction.setcon()
        da.SelectCommand.CommandText = "SELECT min(code_s)  FROM  Sanad1Del  where  code_s > @code_s and salmali='" & id_salmali & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'"
        da.SelectCommand.Parameters.AddWithValue("@code_s", TextBox1.Text)
        da.SelectCommand.CommandType = CommandType.Text
        da.Fill(ds, "sanad")
        If Not IsDBNull(ds.Tables("sanad").Rows(0).Item(0)) Then
            TextBox1.Text = ds.Tables("sanad").Rows(0).Item(0)
        End If
    End Sub

    ''' <summary>
    ''' Jumps to the lowest code_s in the current scope, with no bound taken from TextBox1.
    ''' </summary>
    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        Try
            DataGridView1.EndEdit()
        Catch ex As Exception
        End Try

        Dim da As New SqlDataAdapter
        Dim ds As New DataSet
        da.SelectCommand = New SqlCommand
        da.SelectCommand.Connection = ClsFunction.setcon()
        da.SelectCommand.CommandText = "SELECT min(code_s)  FROM  Sanad1Del  where   salmali='" & id_salmali & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' "
        da.SelectCommand.CommandType = CommandType.Text
        da.Fill(ds, "sanad")
        If Not IsDBNull(ds.Tables("sanad").Rows(0).Item(0)) Then
            TextBox1.Text = ds.Tables("sanad").Rows(0).Item(0)
        End If
    End Sub

    ''' <summary>
    ''' Jumps to the highest code_s in the current scope. On an empty scope, MAX yields NULL and
    ''' TextBox1 is left unchanged.
    ''' </summary>
    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        Try
            DataGridView1.EndEdit()
        Catch ex As Exception
        End Try

        Dim da As New SqlDataAdapter
        Dim ds As New DataSet
        da.SelectCommand = New SqlCommand
        da.SelectCommand.Connection = ClsFunction.setcon()
        da.SelectCommand.CommandText = "SELECT max(code_s)  FROM  Sanad1Del  where   salmali='" & id_salmali & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'"
        da.SelectCommand.CommandType = CommandType.Text
        da.Fill(ds, "sanad")
        If Not IsDBNull(ds.Tables("sanad").Rows(0).Item(0)) Then
            TextBox1.Text = ds.Tables("sanad").Rows(0).Item(0)
        End If
    End Sub

    ''' <summary>
    ''' A checked CheckBox2 disables TextBox2, TextBox3 and ComboBox1. When it is unchecked, the
    ''' code looks in Sanad2Del for a row of this document whose noe_atf equals one of the listed
    ''' literals. Val turns a blank TextBox1 into 0 for that lookup. Both outcomes of the lookup set
    ''' ComboBox1.Enabled to False.
    ''' </summary>
    Private Sub CheckBox2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox2.CheckedChanged
        If CheckBox2.Checked Then
            TextBox2.Enabled = False
            TextBox3.Enabled = False
            ComboBox1.Enabled = False
        Else
            TextBox2.Enabled = False
            TextBox3.Enabled = False

            Dim dt As New DataTable
            dt = objDbfunctions.FunQry(" select top(1) r  from Sanad2Del where ((noe_atf=N'سند افتتاحیه' or noe_atf=N'سند افتتاحيه')or  noe_atf=N'بستن موقت' or noe_atf=N'بستن دائمی' ) and code_s =" & Val(TextBox1.Text) & " and salmali=" & Val(id_salmali) & " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
            If dt.Rows.Count > 0 Then
                ComboBox1.Enabled = False
            Else
                ComboBox1.Enabled = False
            End If
        End If
    End Sub

    Private Sub TextBoxX1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxX1.TextChanged

    End Sub


    ''' <summary>
    ''' Pastes the Sanad2Del row stored by copy_code_s and copy_r into the open document at the
    ''' current grid row. The rows from that point on are pushed down by one, the copy is inserted
    ''' into the freed slot, the grid is reloaded and the action is logged.
    ''' </summary>
    Private Sub جایگذاریسطرToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If Not TestDastrasi("ثبت اسناد", "سند حسابداری", "کپی و جایگذاری") Then Exit Sub

        Try
            DataGridView1.EndEdit()
        Catch ex As Exception
        End Try

        ' A checked CheckBox2 blocks pasting, and a message naming the document number is shown.
        If CheckBox2.Checked = True Then
            Pmsgbox.ShowMessage(1, "سند شماره " & TextBox1.Text & " ثبت شده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        If Trim(TextBox1.Text) = "" Or DataGridView1.Rows.Count < 1 Then Exit Sub
        ' The paste stops only when both copy values are still at their cleared state (copy_r -1,
        ' copy_code_s 0).
        If copy_r < 0 And copy_code_s < 1 Then Exit Sub
        Try
            ' With no current cell, CurrentCell.Selected throws, and the Catch shows the same
            ' prompt to pick a row.
            If DataGridView1.CurrentCell.Selected = False Then
                Pmsgbox.ShowMessage(1, "لطفا سطر مورد نظر را انتخاب نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If
        Catch ex As Exception
            Pmsgbox.ShowMessage(1, "لطفا سطر مورد نظر را انتخاب نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End Try


        Dim dt1 As New DataTable
        ' Grid index saved before db_show reloads the grid, so the selection can be put back
        ' afterwards.
        Dim radif_jari As Integer = DataGridView1.CurrentCell.RowIndex
        dt1 = objDbfunctions.FunQry("SELECT * FROM  Sanad2Del where r='" & copy_r & "' and  code_s='" & copy_code_s & "' and salmali='" & id_salmali & "'and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  order by r", ClsFunction.DataType.DataTable)
        If dt1.Rows.Count > 0 Then
            ' s is taken as the highest row number r and r as the insert point from column 17. For
            ' rows numbered 1 to 5 with the paste at r=3, the loop renumbers 5→6, 4→5 and 3→4,
            ' leaving 3 free. Going upward instead would move 3→4 first, and the next pass (r=4)
            ' would then move both rows numbered 4 to 5.
            Dim s As Integer = DataGridView1.Rows.Count
            Dim r As Integer = Val(DataGridView1.CurrentRow.Cells(17).Value.ToString)
            Dim cm1 As SqlCommand


            For k As Integer = s To r Step -1

                Dim cm As New SqlCommand
                cm.Connection = ClsFunction.setcon()

                cm.CommandText = " update Sanad2Del set r=@r  where code_s=@code_s and salmali='" & id_salmali & "' and r='" & k & "'" & "and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' "
                cm.CommandType = CommandType.Text
                cm.Parameters.AddWithValue("@r", k + 1)
                cm.Parameters.AddWithValue("@code_s", TextBox1.Text)
                Try
                    cm.ExecuteNonQuery()
                Catch ex As Exception
                    Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Exit Sub
                End Try
            Next
            ' Builds the new row from the fetched row. Columns 3 to 12 are read by position and
            ' the rest by name. salmali, code_s and the scope codes come from the open form, not
            ' from the copied row.
            cm1 = New SqlCommand
            cm1.Connection = ClsFunction.setcon()

            cm1.CommandText = "insert into Sanad2Del(salmali,code_s,r,code_h,code_g,code_k,code_m,code_t,code_mh,sharh_articl,mab_bad,mab_bas,code_h_m,shomare,code_a,code_sh,code_b,code_da,code_dy,sh_fish,code_t2,code_goroh,code_zirgoroh,code_m1,code_m2,code_m3)values(@salmali,@code_s,@r,@code_h,@code_g,@code_k,@code_m,@code_t,@code_mh,@sharh_articl,@mab_bad,@mab_bas,@code_h_m,@shomare,@code_a,@code_sh,@code_b,@code_da,@code_dy,@sh_fish,@code_t2,@code_goroh,@code_zirgoroh,@code_m1,@code_m2,@code_m3)"
            cm1.Parameters.AddWithValue("@salmali", id_salmali)
            cm1.Parameters.AddWithValue("@code_s", Val(TextBox1.Text))
            cm1.Parameters.AddWithValue("@r", Val(DataGridView1.CurrentRow.Cells(17).Value.ToString))
            cm1.Parameters.AddWithValue("@code_h", Trim(dt1.Rows(0).Item(3).ToString))
            cm1.Parameters.AddWithValue("@code_g", Val(dt1.Rows(0).Item(4).ToString))
            cm1.Parameters.AddWithValue("@code_k", Val(dt1.Rows(0).Item(5).ToString))
            cm1.Parameters.AddWithValue("@code_m", Val(dt1.Rows(0).Item(6).ToString))
            cm1.Parameters.AddWithValue("@code_t", Val(dt1.Rows(0).Item(7).ToString))
            cm1.Parameters.AddWithValue("@code_mh", Val(dt1.Rows(0).Item(8).ToString))
            cm1.Parameters.AddWithValue("@sharh_articl", Trim(dt1.Rows(0).Item(9).ToString))
            ' Unlike Val, which turns any text into a number, CDec needs the amount text to parse
            ' as a decimal.
            cm1.Parameters.AddWithValue("@mab_bad", CDec(dt1.Rows(0).Item(10).ToString))
            cm1.Parameters.AddWithValue("@mab_bas", CDec(dt1.Rows(0).Item(11).ToString))
            cm1.Parameters.AddWithValue("@code_h_m", Trim(dt1.Rows(0).Item(12).ToString))
            ' shomare and sh_fish are set to 0 on the pasted row rather than copied.
            cm1.Parameters.AddWithValue("@shomare", 0)
            cm1.Parameters.AddWithValue("@code_a", code_a)
            cm1.Parameters.AddWithValue("@code_sh", code_sh)
            cm1.Parameters.AddWithValue("@code_b", code_b)
            cm1.Parameters.AddWithValue("@code_da", code_da)
            cm1.Parameters.AddWithValue("@code_dy", code_dy)
            cm1.Parameters.AddWithValue("@sh_fish", 0)
            cm1.Parameters.AddWithValue("@code_t2", Val(dt1.Rows(0).Item("code_t2").ToString))
            cm1.Parameters.AddWithValue("@code_goroh", Val(dt1.Rows(0).Item("code_goroh").ToString))
            cm1.Parameters.AddWithValue("@code_zirgoroh", Val(dt1.Rows(0).Item("code_zirgoroh").ToString))
            cm1.Parameters.AddWithValue("@code_m1", Val(dt1.Rows(0).Item("code_m1").ToString))
            cm1.Parameters.AddWithValue("@code_m2", Val(dt1.Rows(0).Item("code_m2").ToString))
            cm1.Parameters.AddWithValue("@code_m3", Val(dt1.Rows(0).Item("code_m3").ToString))

            Try
                cm1.ExecuteNonQuery()
            Catch ex As Exception
                ' On a failed insert, the grid is reloaded and the method exits. Rows already
                ' renumbered by the loop above keep their new numbers.
                Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                db_show()
                Exit Sub
            End Try

            db_show()

            Try
                ' Restores the selection to the saved grid index. The Try covers the case where
                ' that index no longer exists after the reload.
                DataGridView1.CurrentCell = DataGridView1.Rows(radif_jari).Cells(0)
            Catch ex As Exception

            End Try
            ' Clearing both copy values makes a second paste stop at the guard until the user
            ' copies again.
            copy_code_s = 0
            copy_r = -1
            sabt1()
            Dim cmLog As New SqlCommand
            cmLog.Connection = ClsFunction.setcon()
            ' Writes an audit row to g_karbaran with the user's code and name, the document number
            ' and date, and the current date and time. The time is read from the main form's
            ' ToolStripTextBox2.
            cmLog.CommandText = "insert into g_karbaran (code_k,name_k,noe_m,sh_m_as,date_m_as,amal,date_amal_as,time_amal_as,sharh_amal,salmali, code_a, code_sh, code_b, code_da, code_dy)values( @code_k , @name_k , 'سند' , @sh_m_as , @date_m_as , 'ویرایش' , @date_amal_as , @time_amal_as,'جایگذاری سطر',@salmali, @code_a, @code_sh, @code_b, @code_da, @code_dy  ) "
            cmLog.CommandType = CommandType.Text
            cmLog.Parameters.AddWithValue("@code_k", Val(code))
            cmLog.Parameters.AddWithValue("@name_k", Trim(name_karbar))
            cmLog.Parameters.AddWithValue("@sh_m_as", Val(Me.TextBox1.Text))
            cmLog.Parameters.AddWithValue("@date_m_as", Trim(Me.TextBox2.Text))
            cmLog.Parameters.AddWithValue("@date_amal_as", CStr(date_roze))
            cmLog.Parameters.AddWithValue("@time_amal_as", Trim(Form_Main_mali_a1.ToolStripTextBox2.Text))
            cmLog.Parameters.AddWithValue("@salmali", id_salmali)
            cmLog.Parameters.AddWithValue("@code_a", code_a)
            cmLog.Parameters.AddWithValue("@code_sh", code_sh)
            cmLog.Parameters.AddWithValue("@code_b", code_b)
            cmLog.Parameters.AddWithValue("@code_da", code_da)
            cmLog.Parameters.AddWithValue("@code_dy", code_dy)
            ' A failure to write the log is ignored, so the paste itself still stands.
            Try
                cmLog.ExecuteNonQuery()
            Catch ex As Exception

            End Try
        End If
    End Sub


    ''' <summary>
    ''' Records which document is the copy source for a later paste, after the TestDastrasi
    ''' permission check.
    ''' </summary>
    Private Sub CopyToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyToolStripButton.Click
        If Not TestDastrasi("ثبت اسناد", "سند حسابداری", "کپی و جایگذاری") Then Exit Sub

        Try
            ' Clearing the current cell leaves no cell selected once the copy is done.
            DataGridView1.CurrentCell = Nothing
        Catch ex As Exception

        End Try
        copy_code_s = 0
        copy_r = -1

        If DataGridView1.Rows.Count < 1 Or Trim(TextBox1.Text) = "" Then Exit Sub
        Dim v As Integer = 0
        For v = 0 To DataGridView1.Rows.Count - 1
            Try
            Catch ex As Exception
            End Try
        Next

        ' Only the document number and the year and scope codes are stored. copy_r stays at -1, so
        ' the paste guard lets a paste go ahead as long as copy_code_s is at least 1.
        copy_code_s = Val(TextBox1.Text)
        copy_salmali = id_salmali
        copy_codedy = code_dy
        copy_codeda = code_da
    End Sub
End Class
