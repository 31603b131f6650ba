' Lets the user pick a row from one of four grids to fill the group fields, then saves that group
' into groh_vabaste for every row of dt1. The grid handlers copy the current row into TextBox1
' (code), TextBox2 (name), TextBox3 and CheckBoxX1 (flag), and sabt1 reads those same controls
' back. Before writing, sabt1 requires a code and a name, rejects a name already stored under
' another code for the value in sal, and asks for confirmation. Option Compare Text makes string
' comparisons such as the empty-text checks ignore case.
Option Compare Text
Imports System.Data.SqlClient
Imports calriro.modPublic
Imports calriro.Pmsgbox
Imports calriro.set_data
Imports calriro.ClsFunction
Partial Public Class Form_tarif_hasab_Vabaste
    Inherits System.Windows.Forms.Form

    Friend WithEvents DataGridView4 As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridView3 As System.Windows.Forms.DataGridView
    Friend WithEvents TextBoxX14 As calriro.fensaroTexbox.TextboxX_fensaro
    Friend WithEvents t2 As calriro.fensaroTexbox.TextboxX_fensaro
    Friend WithEvents t3 As calriro.fensaroTexbox.TextboxX_fensaro

    ''' <summary>
    ''' Shared scratch table. sabt1 reuses it, first for the duplicate-name lookup and then inside
    ''' the loop for the existing row of each salmali value.
    ''' </summary>
    Dim dtab As DataTable
    ''' <summary>
    ''' Used only in the duplicate-name check, so a name is compared against the other codes for
    ''' this single salmali value, not every row in dt1.
    ''' </summary>
    Public sal As Integer
    Public code_m As Integer
    ''' <summary>
    ''' Must be filled before sabt1 runs, because the save loop reads column 0 of each row as the
    ''' salmali value to write. A Nothing table makes the loop throw.
    ''' </summary>
    Dim dt1 As DataTable
    Dim sabt_mode As Byte
    Dim gofl As String
#Region "انتخاب از گریدها"
    ''' <summary>
    ''' Unlike the other three grids, this one also fills t2 and t3 from columns 6 and 7.
    ''' </summary>
    Private Sub DataGridView2_CellEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView2.CellEnter
        Try
            ' Columns 0 and 1 are trimmed without the & "" suffix, so a null cell here throws and
            ' leaves the later controls unchanged.
            TextBox1.Text = Trim(DataGridView2.CurrentRow.Cells(0).Value)
            TextBox2.Text = Trim(DataGridView2.CurrentRow.Cells(1).Value)
            ' Appending "" turns a null cell into empty text before trimming, so a missing column
            ' 3 clears TextBox3 instead of throwing.
            TextBox3.Text = Trim(DataGridView2.CurrentRow.Cells(3).Value & "")
            ' The cell text is converted to Boolean by Visual Basic rules. An empty cell counts as
            ' not closed. A value that cannot convert throws, so the remaining lines of this handler are skipped.
            CheckBoxX1.Checked = (Trim(DataGridView2.CurrentRow.Cells(2).Value & "") <> "") AndAlso Trim(DataGridView2.CurrentRow.Cells(2).Value & "")
            ' Val reads the leading number of the cell text. For example, "12.5" gives 12.5, and
            ' non-numeric or empty text gives 0.
            t2.Text = Val(DataGridView2.CurrentRow.Cells(6).Value)
            t3.Text = Val(DataGridView2.CurrentRow.Cells(7).Value)
            DataGridView2.CurrentRow.Selected = True
        Catch ex As Exception

        End Try
    End Sub
    '*****
    Private Sub DataGridView3_CellEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView3.CellEnter
        ' Same column mapping as DataGridView2 for columns 0 to 3. Any exception is swallowed, and
        ' the fields set before the failure keep their new values.
        Try
            TextBox1.Text = Trim(DataGridView3.CurrentRow.Cells(0).Value)
            TextBox2.Text = Trim(DataGridView3.CurrentRow.Cells(1).Value)
            TextBox3.Text = Trim(DataGridView3.CurrentRow.Cells(3).Value & "")
            CheckBoxX1.Checked = (Trim(DataGridView3.CurrentRow.Cells(2).Value & "") <> "") AndAlso Trim(DataGridView3.CurrentRow.Cells(2).Value & "")
            DataGridView3.CurrentRow.Selected = True
        Catch ex As Exception

        End Try
    End Sub
    '*****
    Private Sub DataGridView4_CellEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView4.CellEnter
        Try
            TextBox1.Text = Trim(DataGridView4.CurrentRow.Cells(0).Value)
            TextBox2.Text = Trim(DataGridView4.CurrentRow.Cells(1).Value)
            TextBox3.Text = Trim(DataGridView4.CurrentRow.Cells(3).Value & "")
            CheckBoxX1.Checked = (Trim(DataGridView4.CurrentRow.Cells(2).Value & "") <> "") AndAlso Trim(DataGridView4.CurrentRow.Cells(2).Value & "")
            DataGridView4.CurrentRow.Selected = True
        Catch ex As Exception

        End Try
    End Sub
    '*****
    Private Sub DataGridView5_CellEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView5.CellEnter
        Try
            TextBox1.Text = Trim(DataGridView5.CurrentRow.Cells(0).Value)
            TextBox2.Text = Trim(DataGridView5.CurrentRow.Cells(1).Value)
            TextBox3.Text = Trim(DataGridView5.CurrentRow.Cells(3).Value & "")
            CheckBoxX1.Checked = (Trim(DataGridView5.CurrentRow.Cells(2).Value & "") <> "") AndAlso Trim(DataGridView5.CurrentRow.Cells(2).Value & "")
            DataGridView5.CurrentRow.Selected = True
        Catch ex As Exception

        End Try
    End Sub
#End Region


#Region "sabt"
    ''' <summary>
    ''' Validates, then writes the group for each salmali value in dt1 and finally calls reset.
    ''' Validation failures return early after moving focus to the field at fault, so nothing is
    ''' written.
    ''' </summary>
    Private Sub sabt1()
        ' Empty and whitespace-only codes are both rejected, because the text is trimmed before
        ' the comparison.
        If Trim(TextBox1.Text) = "" Then
            ShowMessage(1, "لطفا کد گروه را وارد نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBox1.Focus()
        ElseIf Trim(TextBox2.Text) = "" Then
            ShowMessage(1, "لطفا نام گروه را وارد نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBox2.Focus()
        Else
            If CheckBoxX1.Checked Then
                Dim dt As DataTable
                dt = objDbfunctions.FunQry("SELECT code_groh from zirgroh_vabaste  where code_groh ='" & Replace(Trim(TextBox1.Text), "'", "''") & "' and   code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", DataType.DataTable)
                dt = objDbfunctions.FunQry(" SELECT code_groh  from ertabat_groh_vabaste  where code_groh ='" & Replace(Trim(TextBox1.Text), "'", "''") & "'  and ertabat =1 and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", DataType.DataTable)
                dt = objDbfunctions.FunQry(" SELECT code_groh  from ertabat_zirgroh_vabaste  where code_groh ='" & Replace(Trim(TextBox1.Text), "'", "''") & "' and ertabat =1 and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", DataType.DataTable)
            End If
            ' Doubling single quotes keeps user text inside the SQL string literal. The name uses
            ' an N'' literal so that non-ASCII text is compared as Unicode.
            dtab = objDbfunctions.FunQry("SELECT code_m from groh_vabaste  where code_m <>'" & Replace(Trim(TextBox1.Text), "'", "''") & "' and name_m =N'" & Replace(Trim(TextBox2.Text), "'", "''") & "' and salmali=" & sal & "and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", DataType.DataTable)
            ' Only the first matching code is reported. For example, if the name already exists
            ' under code 7, the message names 7 and the save stops.
            If dtab.Rows.Count > 0 Then
                ShowMessage(1, "نام حساب در کد " & Trim(dtab.Rows(0).Item(0).ToString) & " ثبت شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TextBox2.Focus()
                Exit Sub
            End If

            ' Everything below runs only on Yes. A No answer leaves the data and the form
            ' unchanged.
            If ShowMessage(1, "آیا اطلاعات فوق ثبت شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.Yes Then
                sabt_mode = 255
                ' With two rows in dt1, the group is written twice, once per salmali value. Each
                ' pass decides on its own whether to insert or update.
                For i As Integer = 0 To dt1.Rows.Count - 1
                    ' The gofl value read here is needed later, to detect whether the flag changed
                    ' for this salmali value.
                    dtab = objDbfunctions.FunQry("SELECT gofl from groh_vabaste  where code_m ='" & Replace(Trim(TextBox1.Text), "'", "''") & "' and salmali=" & Val(dt1.Rows(i).Item(0).ToString) & "and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", DataType.DataTable)
                    Dim cmd As New SqlClient.SqlCommand
                    cmd.Connection = setcon()
                    ' No stored row for this code and salmali value means a new record. Otherwise
                    ' the existing record is updated in place.
                    If dtab.Rows.Count < 1 Then
                        Dim cmd2 As New SqlClient.SqlCommand
                        cmd2.Connection = setcon()
                        ' The insert writes the whole record, including the organisation columns
                        ' code_a through code_dy and today's date in DateSabt.
                        cmd2.CommandText = "insert into groh_vabaste(code_boje,salmali,code_m,name_m,sharh,gofl,code_a,code_sh,code_b,code_da,code_dy,DateSabt)values(@code_boje,@salmali,@code_m,@name_m,@sharh,@gofl,@code_a,@code_sh,@code_b,@code_da,@code_dy,@DateSabt)"
                        cmd2.Parameters.AddWithValue("@code_boje", Trim(TextBoxX14.Text))
                        cmd2.Parameters.AddWithValue("@salmali", Val(dt1.Rows(i).Item(0).ToString))
                        cmd2.Parameters.AddWithValue("@code_m", Trim(TextBox1.Text))
                        cmd2.Parameters.AddWithValue("@name_m", Trim(TextBox2.Text))
                        cmd2.Parameters.AddWithValue("@sharh", Trim(TextBox3.Text))
                        cmd2.Parameters.AddWithValue("@gofl", Val(CheckBoxX1.Checked))
                        cmd2.Parameters.AddWithValue("@code_a", code_a)
                        cmd2.Parameters.AddWithValue("@code_sh", code_sh)
                        cmd2.Parameters.AddWithValue("@code_b", code_b)
                        cmd2.Parameters.AddWithValue("@code_da", code_da)
                        cmd2.Parameters.AddWithValue("@code_dy", code_dy)
                        cmd2.Parameters.AddWithValue("@DateSabt", date_roze)
                        cmd2.ExecuteNonQuery()
                    Else
                        ' The update keeps the code, salmali and organisation columns as the key.
                        ' It rewrites only the descriptive fields, the flag and DateSabt.
                        cmd.CommandText = " update groh_vabaste set code_boje=@code_boje,name_m=@name_m ,sharh=@sharh,gofl=@gofl,DateSabt=@DateSabt where code_m=@code_m and salmali=@salmali and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy"
                        cmd.CommandType = CommandType.Text
                        cmd.Parameters.AddWithValue("@code_boje", Trim(TextBoxX14.Text))
                        cmd.Parameters.AddWithValue("@name_m", Trim(TextBox2.Text))
                        cmd.Parameters.AddWithValue("@sharh", Trim(TextBox3.Text))
                        cmd.Parameters.AddWithValue("@gofl", Val(CheckBoxX1.Checked))
                        cmd.Parameters.AddWithValue("@DateSabt", date_roze)
                        cmd.Parameters.AddWithValue("@code_m", Trim(TextBox1.Text))
                        cmd.Parameters.AddWithValue("@salmali", Val(dt1.Rows(i).Item(0).ToString))
                        cmd.Parameters.AddWithValue("@code_a", code_a)
                        cmd.Parameters.AddWithValue("@code_sh", code_sh)
                        cmd.Parameters.AddWithValue("@code_b", code_b)
                        cmd.Parameters.AddWithValue("@code_da", code_da)
                        cmd.Parameters.AddWithValue("@code_dy", code_dy)
                        cmd.ExecuteNonQuery()
                        ' Compares the new flag with the value stored before the update. The
                        ' sub-group rows are touched only when the flag actually changes.
                        If CheckBoxX1.Checked <> dtab.Rows(0).Item(0) Then
                            ' Concatenating the Boolean puts the text True or False into the SQL.
                            ' This cascades the new flag to every zirgroh_vabaste row of this
                            ' group for the same salmali value.
                            objDbfunctions.FunQry(" update   zirgroh_vabaste set gofl ='" & CheckBoxX1.Checked & "'  where   code_groh ='" & Replace(Trim(TextBox1.Text), "'", "''") & "' and   code_a='" & code_a & "' and salmali=" & Val(dt1.Rows(i).Item(0).ToString) & " and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", DataType.DataTable)
                        End If
                    End If
                Next
                ' Runs once after all salmali values are written, not after each one.
                reset()
            End If
        End If
    End Sub
#End Region
End Class
