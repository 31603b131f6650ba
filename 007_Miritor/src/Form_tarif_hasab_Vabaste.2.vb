' A Windows form for maintaining groups in groh_vabaste, with its save routine defined here. sabt1
' checks that a code and a name are entered. It rejects a name already used by a different code in
' year sal. After the user confirms, it inserts or updates the group once for each year listed in
' dt1. The form's fields dtab and sabt_mode are shared with the rest of the partial class. Every
' query is filtered by the five set_data codes, so a group is only ever matched within the current
' set_data scope.
Partial Public Class Form_tarif_hasab_Vabaste
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds the last lookup result: first the duplicate-name query, then the per-year existence
    ''' query inside the save loop.
    ''' </summary>
    Private dtab As System.Data.DataTable
    Dim sabt_mode As Byte
    Dim gofl As String

    ''' <summary>
    ''' Saves the group typed in TextBox1 (code), TextBox2 (name), TextBox3 (sharh) and TextBoxX14
    ''' (code_boje), with CheckBoxX1 as the gofl flag. Each failed check shows an error, moves focus
    ''' to the offending box and returns without writing anything.
    ''' </summary>
    Private Sub sabt1()
        ' Trim is applied first, so a code of only spaces counts as empty.
        If Trim(TextBox1.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا کد گروه را وارد نمایید", "خطا", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error, Windows.Forms.MessageBoxDefaultButton.Button1, Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBox1.Focus()
            Exit Sub
        End If
        If Trim(TextBox2.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا نام گروه را وارد نمایید", "خطا", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error, Windows.Forms.MessageBoxDefaultButton.Button1, Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBox2.Focus()
            Exit Sub
        End If

        Dim dt As DataTable

        If CheckBoxX1.Checked Then
            'چک نمودن زیر گروهی بودن گروه
            dt = objDbfunctions.FunQry("SELECT code_groh from zirgroh_vabaste  where code_groh ='" _
                                       & Replace(Trim(TextBox1.Text), "'", "''") & "' and   code_a='" & set_data.code_a & "'  and code_sh='" _
                                       & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", _
                                       ClsFunction.DataType.DataTable)
            'چک کردن وجود گروه در ارتباطات
            dt = objDbfunctions.FunQry(" SELECT code_groh  from ertabat_groh_vabaste  where code_groh ='" _
                                       & Replace(Trim(TextBox1.Text), "'", "''") & "'  and ertabat =1 and code_a='" & set_data.code_a & "'  and code_sh='" _
                                       & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", _
                                       ClsFunction.DataType.DataTable)
            'چک کردن وجود زیر گروه در ارتباطات
            dt = objDbfunctions.FunQry(" SELECT code_groh  from ertabat_zirgroh_vabaste  where code_groh ='" _
                                       & Replace(Trim(TextBox1.Text), "'", "''") & "' and ertabat =1 and code_a='" & set_data.code_a & "'  and code_sh='" _
 & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", _
                                       ClsFunction.DataType.DataTable)
        End If

        'چک نمودن وجود گروه
        dtab = objDbfunctions.FunQry("SELECT code_m from groh_vabaste  where code_m <>'" _
        & Replace(Trim(TextBox1.Text), "'", "''") & "' and name_m =N'" & Replace(Trim(TextBox2.Text), "'", "''") & "' and salmali=" & sal & "and code_a='" & set_data.code_a & "'  and code_sh='" _
 & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", _
        ClsFunction.DataType.DataTable)
        ' The lookup excludes the current code and looks only in year sal. For example, if code
        ' 101 is already named X, saving 101 as X again passes, but saving 102 as X reports 101.
        If dtab.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "نام حساب در کد " & Trim(dtab.Rows(0).Item(0).ToString) & " ثبت شده است", "خطا", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error, Windows.Forms.MessageBoxDefaultButton.Button1, Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBox2.Focus()
            Exit Sub
        End If

        ' Nothing is written unless the user answers Yes; answering No leaves the form as it is.
        If Pmsgbox.ShowMessage(1, "آیا اطلاعات فوق ثبت شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, _
                                    MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, 0) = Windows.Forms.DialogResult.Yes Then
            ' Marks that a confirmed save has started.
            sabt_mode = &HFF
            Dim i As Integer
            Dim trComm As System.Data.SqlClient.SqlCommand

            ' Loops over every row of dt1, reading its first column with Val as the salmali year,
            ' so the same group is written separately for each year. If dt1 has no rows, nothing
            ' is saved, but reset still runs.
            For i = 0 To dt1.Rows.Count - 1
                ' Checks whether this code already exists in the current year and fetches its
                ' stored gofl for the comparison further down.
                dtab = objDbfunctions.FunQry("SELECT gofl from groh_vabaste  where code_m ='" _
                            & Replace(Trim(TextBox1.Text), "'", "''") & "' and salmali=" & Val(dt1.Rows(i).Item(0).ToString) & "and code_a='" & set_data.code_a & "'  and code_sh='" _
 & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", _
                ClsFunction.DataType.DataTable)

                trComm = New SqlClient.SqlCommand
                trComm.Connection = ClsFunction.setcon()

                ' If no row exists for this year, a new one is inserted; otherwise the existing
                ' row is updated.
                If dtab.Rows.Count < 1 Then

                    trComm = New SqlClient.SqlCommand
                    trComm.Connection = ClsFunction.setcon()
                    ' All values are passed as parameters, and DateSabt is taken from
                    ' set_data.date_roze.
                    trComm.CommandText = "insert into groh_vabaste(code_boje,salmali,code_m,name_m,sharh,gofl,code_a,code_sh,code_b,code_da,code_dy,DateSabt)values(@code_boje,@salmali,@code_m,@name_m,@sharh,@gofl,@code_a,@code_sh,@code_b,@code_da,@code_dy,@DateSabt)"
                    trComm.Parameters.AddWithValue("@code_boje", Trim(TextBoxX14.Text))
                    trComm.Parameters.AddWithValue("@salmali", Val(dt1.Rows(i).Item(0).ToString))
                    trComm.Parameters.AddWithValue("@code_m", Trim(TextBox1.Text))
                    trComm.Parameters.AddWithValue("@name_m", Trim(TextBox2.Text))
                    trComm.Parameters.AddWithValue("@sharh", Trim(TextBox3.Text))
                    trComm.Parameters.AddWithValue("@gofl", Val(CheckBoxX1.Checked))
                    trComm.Parameters.AddWithValue("@code_a", set_data.code_a)
                    trComm.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                    trComm.Parameters.AddWithValue("@code_b", set_data.code_b)
                    trComm.Parameters.AddWithValue("@code_da", set_data.code_da)
                    trComm.Parameters.AddWithValue("@code_dy", set_data.code_dy)
                    trComm.Parameters.AddWithValue("@DateSabt", set_data.date_roze)
                    trComm.ExecuteNonQuery()
                Else
                    ' The update matches on the code, year and the five set_data codes. Only
                    ' code_boje, name_m, sharh, gofl and DateSabt change; the code and year stay
                    ' the same.
                    trComm.CommandText = " update groh_vabaste set code_boje=@code_boje,name_m=@name_m ,sharh=@sharh,gofl=@gofl,DateSabt=@DateSabt where code_m=@code_m and salmali=@salmali and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy"
                    trComm.CommandType = CommandType.Text
                    trComm.Parameters.AddWithValue("@code_boje", Trim(TextBoxX14.Text))
                    trComm.Parameters.AddWithValue("@name_m", Trim(TextBox2.Text))
                    trComm.Parameters.AddWithValue("@sharh", Trim(TextBox3.Text))
                    trComm.Parameters.AddWithValue("@gofl", Val(CheckBoxX1.Checked))
                    trComm.Parameters.AddWithValue("@DateSabt", set_data.date_roze)
                    trComm.Parameters.AddWithValue("@code_m", TextBox1.Text)
                    trComm.Parameters.AddWithValue("@salmali", Val(dt1.Rows(i).Item(0).ToString))
                    trComm.Parameters.AddWithValue("@code_a", set_data.code_a)
                    trComm.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                    trComm.Parameters.AddWithValue("@code_b", set_data.code_b)
                    trComm.Parameters.AddWithValue("@code_da", set_data.code_da)
                    trComm.Parameters.AddWithValue("@code_dy", set_data.code_dy)
                    trComm.ExecuteNonQuery()
                    ' Runs only when the checkbox differs from the gofl stored before this update.
                    If CheckBoxX1.Checked <> dtab.Rows(0).Item(0) Then
                        ' Copies the new flag to every zirgroh_vabaste row of this group in the
                        ' same year and scope, writing the checkbox state as text. This keeps
                        ' those rows in step with the group.
                        objDbfunctions.FunQry(" update   zirgroh_vabaste set gofl ='" & CheckBoxX1.Checked & "'  where   code_groh ='" & Replace(Trim(TextBox1.Text), "'", "''") & "' and   code_a='" & set_data.code_a & "' and salmali=" & Val(dt1.Rows(i).Item(0).ToString) & " and code_sh='" _
 & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
                    End If
                End If
            Next
            ' Runs once after all years are processed, and only on the confirmed path.
            reset()
        End If

    End Sub
End Class
