' Saves and deletes rows of p_av_morakhasi_mojavez, keyed by number and by id_salmali. sabt runs
' its form checks in a fixed order: header date, personnel, leave choice, day range, p_sal_mali
' bounds, then the hourly fields. At the first failure it shows a message, focuses the offending
' control and stops. It then calls sabt_errors, asks for confirmation, and inserts or updates
' depending on whether the typed number already exists. delete looks the same key up before
' confirming. Both call reset after a successful write.
Option Explicit On
Imports System.Data
Imports System.Data.SqlClient

Partial Public Class D_Frm_Av_Morakhasi_Mojavez
    Inherits System.Windows.Forms.Form


    Private Sub sabt()
        ' Checking the button state blocks every caller of sabt while the button is disabled, not
        ' just the button's own click.
        If SaveToolStripButton.Enabled = False Then Exit Sub
        Dim dt As New DataTable
        ' The converted header date is tested with IsDate, so text that does not convert is
        ' rejected before any database work.
        If IsDate(shamsi_to_miliadi.tabdil(Trim(TextBoxX16.Text))) = False Then
            Pmsgbox.ShowMessage(1, "لطفا تاریخ را صحیح وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, 0)
            TextBoxX16.Focus()
            Exit Sub
        ElseIf Val(TextBox6.Text) = 0 Then

            Pmsgbox.ShowMessage(1, "لطفا پرسنل را انتخاب نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, 0)
            TextBox6.Focus()
            Exit Sub
        ElseIf Trim(TextBoxX5.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا مرخصی را انتخاب نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, 0)
            TextBoxX5.Focus()
            Exit Sub
        ElseIf IsDate(shamsi_to_miliadi.tabdil(Trim(date_start.Text))) = False And (IsDate(shamsi_to_miliadi.tabdil(Trim(date_end.Text))) = True Or Trim(date_start.Text) <> "") Then
            Pmsgbox.ShowMessage(1, "لطفا تاریخ را صحیح وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, 0)
            date_start.Focus()
            Exit Sub
        ElseIf ((IsDate(shamsi_to_miliadi.tabdil(Trim(date_start.Text))) = True Or Trim(date_end.Text) <> "")) And IsDate(shamsi_to_miliadi.tabdil(Trim(date_end.Text))) = False Then
            Pmsgbox.ShowMessage(1, "لطفا تاریخ را صحیح وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, 0)
            date_end.Focus()
            Exit Sub
        ElseIf Trim(date_start.Text) <> "" Then
            ' Only the lower bound is enforced here. The start text must compare greater than or
            ' equal to shoro for the p_sal_mali row whose code is id_salmali, and the comparison
            ' is made as text in SQL.
            dt = objDbfunctions.FunQry("SELECT code FROM p_sal_mali WHERE ('" & Replace(Trim(date_start.Text), "'", "''") & "' >= shoro ) and code ='" & id_salmali & "' ", ClsFunction.DataType.DataTable)
            If dt.Rows.Count < 1 Then
                Pmsgbox.ShowMessage(1, "تاریخ باید در محدوده سال مالی انتخاب شده باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, 0)
                date_start.Focus()

                Exit Sub
            End If
        End If
        ' This is a separate If rather than another ElseIf, so the hourly date is checked even
        ' when the start-date check above ran and passed.
        If Trim(in_date.Text) <> "" Then
            dt = objDbfunctions.FunQry("SELECT code FROM p_sal_mali WHERE ('" & Replace(Trim(in_date.Text), "'", "''") & "' >= shoro ) and code ='" & id_salmali & "' ", ClsFunction.DataType.DataTable)
            If dt.Rows.Count < 1 Then
                Pmsgbox.ShowMessage(1, "تاریخ باید در محدوده سال مالی انتخاب شده باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, 0)
                in_date.Focus()

                Exit Sub
            End If
        End If
        ' The ordering is textual, so it relies on dates being written in a form where text order
        ' matches date order. Two blanks compare equal and pass.
        If Trim(date_end.Text) < Trim(date_start.Text) Then
            Pmsgbox.ShowMessage(1, "لطفا اطلاعات را صحیح وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, 0)
            date_end.Focus()
            Exit Sub
        ElseIf (convert_to_Min(0, CInt(Val(hh_az.Text)), CInt(Val(mm_az.Text))) > 0 Or IsDate(shamsi_to_miliadi.tabdil(Trim(in_date.Text))) = True) And convert_to_Min(0, CInt(Val(hh_ta.Text)), CInt(Val(mm_ta.Text))) < 1 Then
            Pmsgbox.ShowMessage(1, "لطفا ساعت را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, 0)
            hh_ta.Focus()

            Exit Sub
        ElseIf (Trim(hh_az.Text) = "" And Trim(mm_az.Text) = "") And (convert_to_Min(0, CInt(Val(hh_ta.Text)), CInt(Val(mm_ta.Text))) > 0 Or IsDate(shamsi_to_miliadi.tabdil(Trim(in_date.Text))) = True) Then
            Pmsgbox.ShowMessage(1, "لطفا ساعت را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, 0)
            hh_az.Focus()
            Exit Sub
        ElseIf convert_to_Min(0, CInt(Val(hh_az.Text)), CInt(Val(mm_az.Text))) > convert_to_Min(0, CInt(Val(hh_ta.Text)), CInt(Val(mm_ta.Text))) Then
            Pmsgbox.ShowMessage(1, "لطفا اطلاعات را صحیح وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, 0)
            hh_ta.Focus()

            Exit Sub
        ElseIf (convert_to_Min(0, CInt(Val(hh_az.Text)), CInt(Val(mm_az.Text))) > 0 Or convert_to_Min(0, CInt(Val(hh_ta.Text)), CInt(Val(mm_ta.Text))) > 0) And IsDate(shamsi_to_miliadi.tabdil(Trim(in_date.Text))) = False Then
            Pmsgbox.ShowMessage(1, "لطفا تاریخ را صحیح وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, 0)
            in_date.Focus()

            Exit Sub
        ElseIf (Trim(date_start.Text) = Trim(in_date.Text) Or Trim(date_end.Text) = Trim(in_date.Text)) Or (Trim(in_date.Text) > Trim(date_start.Text) And Trim(in_date.Text) < Trim(date_end.Text)) Then
            Pmsgbox.ShowMessage(1, "لطفا اطلاعات را صحیح وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, 0)
            If date_start.Enabled <> False Then
                date_start.Focus()
            Else
                hh_az.Focus()


            End If
            Exit Sub
        End If
        ' sabt_errors returns True to abort. It runs again after the dialog so that its checks see
        ' the state as it is once the user has answered.
        If sabt_errors() = True Then Exit Sub
        If Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات فوق ثبت شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, 0) = DialogResult.No Then Exit Sub
        If sabt_errors() = True Then Exit Sub
        ' Val of a blank number gives 0. In that case max_shomare supplies the number on insert.
        Dim shomare As Integer = CInt(Val(TextBox5.Text))
        dt = objDbfunctions.FunQry("SELECT shomare FROM p_av_morakhasi_mojavez where shomare ='" & CStr(Val(TextBox5.Text)) & "' and salmali ='" & id_salmali & "' ", ClsFunction.DataType.DataTable)
        Dim com As New SqlCommand
        com.Connection = ClsFunction.setcon()
        ' A typed number that does not exist yet is inserted under that number, not renumbered.
        If dt.Rows.Count < 1 Then
            If Trim(TextBox5.Text) = "" Then shomare = max_shomare()
            com.CommandText = "insert into p_av_morakhasi_mojavez (shomare, salmali, tarikh, code_morakhasi, code_khososiat, start_date, end_date, start_hh, start_mm, end_hh, end_mm, in_date, sabt, flag,sh_hokm,jam_rooz)values(@shomare, @salmali, @tarikh, @code_morakhasi, @code_khososiat, @start_date, @end_date, @start_hh, @start_mm, @end_hh, @end_mm, @in_date, @sabt, @flag,@sh_hokm,@jam_rooz)"
            com.Parameters.AddWithValue("@shomare", shomare)
            com.Parameters.AddWithValue("@salmali", salmali)
        Else
            com.CommandText = " update p_av_morakhasi_mojavez set tarikh=@tarikh,code_morakhasi=@code_morakhasi, code_khososiat=@code_khososiat, start_date=@start_date, end_date=@end_date, start_hh=@start_hh, start_mm=@start_mm, end_hh=@end_hh, end_mm=@end_mm, in_date=@in_date, sabt=@sabt, flag=@flag,sh_hokm=@sh_hokm,jam_rooz=@jam_rooz where shomare=@shomare and salmali=@id_salmali "
            com.Parameters.AddWithValue("@shomare", shomare)
            com.Parameters.AddWithValue("@id_salmali", id_salmali)
        End If

            ' The parameters from here on are shared by the insert and update texts, so they must
            ' keep the same names in both.
            com.Parameters.AddWithValue("@tarikh", Trim(TextBoxX16.Text))
            com.Parameters.AddWithValue("@code_morakhasi", code_morakhasi)
            com.Parameters.AddWithValue("@code_khososiat", code_khososiat)
            com.Parameters.AddWithValue("@start_date", Trim(date_start.Text))

            com.Parameters.AddWithValue("@end_date", Trim(date_end.Text))
            com.Parameters.AddWithValue("@start_hh", Val(hh_az.Text))
            com.Parameters.AddWithValue("@start_mm", Val(mm_az.Text))
            com.Parameters.AddWithValue("@end_hh", Val(hh_ta.Text))
            com.Parameters.AddWithValue("@end_mm", Val(mm_ta.Text))
            com.Parameters.AddWithValue("@in_date", Trim(in_date.Text))
            ' Every save writes sabt as 1 and flag as 0, whatever the row held before.
            com.Parameters.AddWithValue("@sabt", 1)
            com.Parameters.AddWithValue("@flag", 0)

            com.Parameters.AddWithValue("@sh_hokm", sh_hokm)
        com.Parameters.AddWithValue("@jam_rooz", Val(TextBoxX8.Text))

        Try
            com.ExecuteNonQuery()
        Catch ex As SqlException
            ' The error is classified by searching the message text. A foreign-key failure on
            ' p_av_morakhasi_khososiat reopens the leave picker so the user can choose again.
            If InStr(ex.Message, "FOREIGN KEY") > 0 And InStr(ex.Message, "p_av_morakhasi_khososiat") > 0 Then
                Pmsgbox.ShowMessage(1, "اطلاعات فوق توسط کاربر دیگری حذف شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, 0)
                TextBoxX5.Focus()
                F1_Frm_morakhasiha.frm_name = "mojavez_morakhasi"
                F1_Frm_morakhasiha.ShowDialog()
                F1_Frm_morakhasiha.Dispose()
                Exit Sub
            ElseIf InStr(ex.Message, "FOREIGN KEY") > 0 And InStr(ex.Message, "p_Ev_Ahkam_Moshakhasat") > 0 Then
                Pmsgbox.ShowMessage(1, "اطلاعات فوق توسط کاربر دیگری حذف شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, 0)
                TextBox6.Focus()
                F1_Frm_Av_persnel_motabar_vam.frm_name = "morakhasi"
                F1_Frm_Av_persnel_motabar_vam.ShowDialog()
                F1_Frm_Av_persnel_motabar_vam.Dispose()
                Exit Sub
            Else
                ' Only SqlException is caught here. Any other exception from ExecuteNonQuery
                ' leaves the method unhandled.
                Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, 0)
                Exit Sub
            End If
        End Try
        ' The assigned number is announced only for a blank-number save, because only then did
        ' max_shomare choose it.
        If Trim(TextBox5.Text) = "" Then Pmsgbox.ShowMessage(1, "اطلاعات فوق با شماره " & shomare & " ثبت شد", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, 0)
        reset()
        Try
            ' On an empty grid the index is -1 and the access throws. The empty Catch swallows
            ' that, leaving no current cell.
            DataGridView3.CurrentCell = DataGridView3.Rows(DataGridView3.Rows.Count - 1).Cells(0)
            DataGridView3.CurrentCell.Selected = False
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' delete follows the same pattern as sabt: it is gated by the button state, keyed by the
    ''' number and id_salmali, and calls reset only on success.
    ''' </summary>
    Private Sub delete()
        If DeleteToolStripButton.Enabled = False Then Exit Sub
        If Trim(TextBox5.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا شماره را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, 0)
            TextBox5.Focus()
            Exit Sub
        End If
        ' CStr(Val(...)) normalises the typed number, so "007" is looked up as "7", matching how
        ' sabt stores it.
        dt = objDbfunctions.FunQry("SELECT shomare FROM p_av_morakhasi_mojavez where shomare ='" & CStr(Val(TextBox5.Text)) & "' and salmali='" & id_salmali & "' ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count < 1 Then
            Pmsgbox.ShowMessage(1, " شماره " & CStr(Val(TextBox5.Text)) & " موجود نمی باشد ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, 0)
        Else
            If Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات فوق حذف شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, 0) = DialogResult.No Then Exit Sub
            Try
                ' Any exception from the delete, not only a reference conflict, is reported as the
                ' record being in use. The form is then left unchanged.
                objDbfunctions.FunQry("delete from p_av_morakhasi_mojavez where shomare='" & CStr(Val(TextBox5.Text)) & "' and salmali='" & id_salmali & "' ", ClsFunction.DataType.DataTable)
                reset()
            Catch ex As Exception
                Pmsgbox.ShowMessage(1, "اطلاعات فوق استفاده شده و قابل حذف نمی باشد ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, 0)
            End Try
        End If
    End Sub

End Class
