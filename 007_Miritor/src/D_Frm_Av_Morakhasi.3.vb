' A form for defining leave types: a leave is picked as a work item (name, employment type, hidden
' code), given a type and a scale, and saved to p_av_moarefi_morakhasi, while a second grid lists
' the features stored for that leave. The key handlers walk focus through name, type, scale and
' the button, and the F1_Frm_Av_karkard picker opens to choose a name. TextboxX_chekadAll1 is the
' shared state: empty means a new leave, and after a save it holds the saved code, which
' dg_show_khososiat and later updates read. The fields code_estekhdam and code_makhfi_karkard are
' set outside this file and feed both validation and the saved row.
Imports System.Data.SqlClient

Partial Public Class D_Frm_Av_Morakhasi
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Enter or Down on an empty name shows the error first, and then the second If below also
    ''' opens the picker, so the user is always led to choose a name.
    ''' </summary>
    Private Sub TextBoxX1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxX1.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            If Trim(TextBoxX1.Text) <> "" Then
                e.Handled = True
                ComboBox2.Focus()
            Else
                Pmsgbox.ShowMessage(1, "لطفا مرخصی را انتخاب نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TextBoxX1.Focus()
            End If
        End If
        ' F1 opens the picker whatever the text is; the picker is told it was opened from
        ' "morakhasi", and its form instance is disposed after the modal dialog closes.
        If e.KeyCode = Keys.F1 Or ((e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down) And Trim(TextBoxX1.Text) = "") Then
            F1_Frm_Av_karkard.frm_name = "morakhasi"
            F1_Frm_Av_karkard.ShowDialog()
            F1_Frm_Av_karkard.Dispose()

        End If
    End Sub

    Private Sub ButtonX2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX2.Click

        D_Frm_Av_Marefi_karkard.ShowDialog()
        D_Frm_Av_Marefi_karkard.Dispose()

    End Sub

    ''' <summary>
    ''' The layout is right-to-left, so Right steps back to the name and Enter or Left moves forward
    ''' to the scale box.
    ''' </summary>
    Private Sub ComboBox2_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBox2.KeyDown
        If e.KeyCode = Keys.Right Then
            e.Handled = True
            TextBoxX1.Focus()

        End If
        ' An empty type keeps focus here; e.Handled is left unset in that case.
        If (e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Left) Then
            If ComboBox2.Text <> "" Then
                e.Handled = True
                megyas.Focus()
            Else
                Pmsgbox.ShowMessage(1, "لطفا نوع مرخصی را انتخاب نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

            End If
        End If
    End Sub

    ''' <summary>
    ''' Same scheme one step further: Right goes back to the type, and Enter or Left moves forward
    ''' to ButtonX1 once a scale is present.
    ''' </summary>
    Private Sub ComboBox5_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles megyas.KeyDown
        If e.KeyCode = Keys.Right Then
            e.Handled = True
            ComboBox2.Focus()

        End If
        If (e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Left) Then
            If megyas.Text <> "" Then
                e.Handled = True
                ButtonX1.Focus()
            Else
                Pmsgbox.ShowMessage(1, "لطفا مقیاس را انتخاب نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

            End If
        End If
    End Sub

    ''' <summary>
    ''' p_av_moarefi_morakhasi_show (and morakhasie_motabar_avaldore) give a leave type (written without a
    ''' council's codes) once for each council that has its employment type or holds its work-time item,
    ''' with that council's values: readers take, through InCouncil, the council in session.
    ''' </summary>
    Friend Const InCouncil As String = " code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy "

    ''' <summary>
    ''' Fills the five parameters that InCouncil names from set_data, so the caller's SQL must
    ''' contain exactly those placeholders. Any exception is swallowed, so a failed query yields an
    ''' empty table rather than an error.
    ''' </summary>
    Friend Shared Function CouncilRows(ByVal sql As String) As DataTable
        Dim cmd As New SqlClient.SqlCommand(sql, ClsFunction.setcon())
        cmd.Parameters.AddWithValue("@code_a", set_data.code_a)
        cmd.Parameters.AddWithValue("@code_sh", set_data.code_sh)
        cmd.Parameters.AddWithValue("@code_b", set_data.code_b)
        cmd.Parameters.AddWithValue("@code_da", set_data.code_da)
        cmd.Parameters.AddWithValue("@code_dy", set_data.code_dy)
        Dim rows As New DataTable
        Try
            Dim da As New SqlClient.SqlDataAdapter(cmd)
            da.Fill(rows)
        Catch ex As Exception
        End Try
        Return rows
    End Function

    ''' <summary>
    ''' Rebuilds the leave grid; if clearing the old binding throws, the refresh is abandoned and
    ''' the grid is left as it was.
    ''' </summary>
    Private Sub dg_show_morakhasi()
        Dim tbl_jam_bime As New DataTable
        Try
            DataGridView1.DataSource = Nothing
        Catch ex As Exception
            Exit Sub
        End Try

        ' The council in session's rows; s1 sits between them and ORDER BY, so it must be empty or
        ' begin with "and".
        tbl_jam_bime = CouncilRows("SELECT name_karkard, noe_estekhdam, noe_morakhasi, mabna, megyas, code_estekhdam, code_makhfi_karkard, code_morakhasi from p_av_moarefi_morakhasi_show where " & InCouncil & s1 & " ORDER BY code_morakhasi ")
        ' The columns come from the designer and are bound by index, so the grid must keep at
        ' least eight columns in this order.
        Me.DataGridView1.AutoGenerateColumns = False
        DataGridView1.DataSource = tbl_jam_bime
        Me.DataGridView1.Columns(0).DataPropertyName = "name_karkard"
        Me.DataGridView1.Columns(1).DataPropertyName = "noe_estekhdam"
        Me.DataGridView1.Columns(2).DataPropertyName = "noe_morakhasi"
        Me.DataGridView1.Columns(3).DataPropertyName = "mabna"
        Me.DataGridView1.Columns(4).DataPropertyName = "megyas"
        Me.DataGridView1.Columns(5).DataPropertyName = "code_estekhdam"
        Me.DataGridView1.Columns(6).DataPropertyName = "code_makhfi_karkard"
        Me.DataGridView1.Columns(7).DataPropertyName = "code_morakhasi"
        ' CurrentRow is Nothing on an empty grid; the Try absorbs that case.
        Try
            DataGridView1.CurrentRow.Selected = False
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Lists the features of the leave whose code is in TextboxX_chekadAll1; Val turns an empty or
    ''' non-numeric box into 0, and "12x" becomes 12.
    ''' </summary>
    Private Sub dg_show_khososiat()
        Dim tbl_jam_bime As New DataTable
        Dim i As Integer
        Try
            DataGridView2.DataSource = Nothing
        Catch ex As Exception
            Exit Sub
        End Try

        tbl_jam_bime = objDbfunctions.FunQry("SELECT sale_ejra, mahe_ejra,geyre_faal, sagfe_m_rooz, sagfe_m_saat, sagfe_m_dagige, zakhire_m_rooz, zakhire_m_saat, zakhire_m_dagige, code_khososiat from p_av_morakhasi_khososiat where code_morakhasi='" & Val(TextboxX_chekadAll1.Text) & "' ORDER BY code_khososiat ", ClsFunction.DataType.DataTable)
        Me.DataGridView2.AutoGenerateColumns = False
        DataGridView2.DataSource = tbl_jam_bime
        Me.DataGridView2.Columns(0).DataPropertyName = "sale_ejra"
        ' Column 1 is deliberately left unbound; the loop below fills it with a month name instead
        ' of the raw mahe_ejra number.
        Me.DataGridView2.Columns(2).DataPropertyName = "geyre_faal"
        Me.DataGridView2.Columns(3).DataPropertyName = "sagfe_m_rooz"
        Me.DataGridView2.Columns(5).DataPropertyName = "sagfe_m_saat"
        Me.DataGridView2.Columns(4).DataPropertyName = "code_khososiat"
        Me.DataGridView2.Columns(6).DataPropertyName = "sagfe_m_dagige"
        Me.DataGridView2.Columns(7).DataPropertyName = "zakhire_m_rooz"
        Me.DataGridView2.Columns(8).DataPropertyName = "zakhire_m_saat"
        Me.DataGridView2.Columns(9).DataPropertyName = "zakhire_m_dagige"

        ' The index i is used for both grid rows and table rows, which relies on each grid row
        ' matching the table row at the same position.
        For i = 0 To DataGridView2.RowCount() - 1

            ' Reads field 1 of the table row, which is mahe_ejra in the SELECT order, and writes
            ' the name that DateFunction.set_name_mah returns for that number.
            DataGridView2.Rows(i).Cells(1).Value = Trim(DateFunction.set_name_mah(Val(tbl_jam_bime.Rows(i)(1).ToString())).ToString())

        Next


        Try
            DataGridView2.CurrentRow.Selected = False
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Clears the edit fields back to the new-leave state and reloads the list.
    ''' </summary>
    Private Sub reset_morakhasi()
        ' Setting a space and then clearing changes Text twice, so TextChanged handlers on the
        ' code box run even if it was already empty.
        TextboxX_chekadAll1.Text = " "
        TextboxX_chekadAll1.Clear()
        ComboBox3.SelectedItem = Nothing
        TextBox3.Clear()
        dg_show_morakhasi()
        Try
            DataGridView1.CurrentRow.Selected = False
        Catch ex As Exception

        End Try
        TextBoxX1.Focus()

    End Sub
    ''' <summary>
    ''' Prepares the feature tab for the current leave by showing its name and employment type, then
    ''' clearing the feature code and reloading the feature grid.
    ''' </summary>
    Private Sub reset_khososiat()


        name_morakhasi.Text = Trim(TextBoxX1.Text)
        Try
            ' If the lookup fails, the label keeps its previous text.
            noe_estekhdam.Text = Trim(objDbfunctions.FunQry("SELECT  noe_estekhdam FROM p_estekhdam where code_estekhdam =" & code_estekhdam & "", ClsFunction.DataType.String).ToString)
        Catch ex As Exception

        End Try

        code_khososiat.Text = " "
        code_khososiat.Clear()
        dg_show_khososiat()
        Try
            DataGridView2.CurrentRow.Selected = False
        Catch ex As Exception

        End Try
        sale_ejra.Focus()
    End Sub

    ''' <summary>
    ''' Returns True only after a row was inserted or updated. Every validation failure, a No answer
    ''' and a failed save (a foreign-key error reopens the picker) return False.
    ''' </summary>
    Private Function sabt_morakhasi() As Boolean
        sabt_morakhasi = False
        Dim code_morakhasi_in As Integer

        ' The button is disabled after each successful save, so a second call does nothing until
        ' something re-enables it.
        If saveToolStripButton.Enabled = False Then Exit Function
        If Trim(TextBoxX1.Text) = "" And Trim(TextboxX_chekadAll1.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا نام مرخصی را انتخاب نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

            TextBoxX1.Focus()
            Exit Function
        End If
        ' Only a code was given, so the name is read from the stored row; if that lookup fails the
        ' name stays empty and the later checks run on it.
        If Trim(TextBoxX1.Text) = "" And Trim(TextboxX_chekadAll1.Text) <> "" Then
            Try
                TextBoxX1.Text = Trim(objDbfunctions.FunQry("SELECT  name_karkard FROM p_av_moarefi_morakhasi where code_morakhasi =" & Val(TextboxX_chekadAll1.Text) & "", ClsFunction.DataType.String).ToString)
            Catch ex As Exception

            End Try


        End If
        ' The work-item list comes from karkard_Ev_Etelaate_Mahane for the current Shamsi year and
        ' month, taken from characters 1–4 and 6–7 of the converted server date; a result shaped
        ' like yyyy/mm/dd therefore gives the year and a two-digit month.
        If TextboxX_chekadAll1.Enabled = True Then
            dt = objDbfunctions.Exec_SP(2, "karkard_Ev_Etelaate_Mahane" _
            , "@sal_rooz", Mid(MiladiToShamsi.tabdil(dRemoteDate.Year, dRemoteDate.Month, dRemoteDate.Day), 1, 4) _
            , "@mah_rooz", CInt(Mid(MiladiToShamsi.tabdil(dRemoteDate.Year, dRemoteDate.Month, dRemoteDate.Day), 6, 2)) _
            , "", 0 _
            , "", "")
            ' The name must match a listed work item through a LIKE filter, with the same
            ' employment type and hidden code; escape_like keeps the typed text from acting as a
            ' wildcard.
            dt.DefaultView.RowFilter = " name_karkard like '%" & escape_like(Trim(TextBoxX1.Text)) & "%' and code_estekhdam='" & code_estekhdam & "' and code_makhfi = '" & code_makhfi_karkard & "' "
            ' On no match the picker reopens and the function returns False without saving.
            If dt.DefaultView.Count < 1 Then

                Pmsgbox.ShowMessage(1, "نام مرخصی انتخاب شده معتبر نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TextBoxX1.Focus()
                F1_Frm_Av_karkard.frm_name = "morakhasi"
                F1_Frm_Av_karkard.ShowDialog()
                F1_Frm_Av_karkard.Dispose()
                Exit Function
            End If
        End If
        If Trim(ComboBox2.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا نوع مرخصی را انتخاب نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            ComboBox2.Focus()
            Exit Function

        End If
        If Trim(megyas.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا مقیاس را انتخاب نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            megyas.Focus()
            Exit Function
        End If

        ' A name may appear only once per employment type; when editing, the row being edited is
        ' excluded by its own code.
        If Trim(TextboxX_chekadAll1.Text) = "" Then

            dt = objDbfunctions.FunQry("SELECT name_karkard FROM p_av_moarefi_morakhasi where name_karkard =N'" & Replace(Trim(TextBoxX1.Text), "'", "''") & "' and code_estekhdam='" & code_estekhdam & "' ", ClsFunction.DataType.DataTable)
        Else
            dt = objDbfunctions.FunQry("SELECT name_karkard FROM p_av_moarefi_morakhasi where name_karkard =N'" & Replace(Trim(TextBoxX1.Text), "'", "''") & "' and code_estekhdam='" & code_estekhdam & "' and code_morakhasi<> '" & Val(TextboxX_chekadAll1.Text) & "'", ClsFunction.DataType.DataTable)
        End If

        If dt.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "اطلاعات فوق قبلا ثبت شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBoxX1.Focus()
        Else
            If Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات فوق ثبت شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then
                Exit Function
            End If

            ' The same duplicate test runs again after the Yes answer, so a row stored while the
            ' question was open is still refused.
            If Trim(TextboxX_chekadAll1.Text) = "" Then
                dt = objDbfunctions.FunQry("SELECT name_karkard FROM p_av_moarefi_morakhasi where name_karkard =N'" & Replace(Trim(TextBoxX1.Text), "'", "''") & "' and code_estekhdam='" & code_estekhdam & "' ", ClsFunction.DataType.DataTable)
            Else
                dt = objDbfunctions.FunQry("SELECT name_karkard FROM p_av_moarefi_morakhasi where name_karkard =N'" & Replace(Trim(TextBoxX1.Text), "'", "''") & "' and code_estekhdam='" & code_estekhdam & "' and code_morakhasi<> '" & Val(TextboxX_chekadAll1.Text) & "'", ClsFunction.DataType.DataTable)
            End If

            If dt.Rows.Count > 0 Then
                Pmsgbox.ShowMessage(1, "اطلاعات فوق قبلا ثبت شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TextBoxX1.Focus()
            Else
                ' Val of an empty box gives 0, so the lookup below finds no row and the save takes
                ' the insert branch.
                code_morakhasi_in = Val(TextboxX_chekadAll1.Text)
                dt = objDbfunctions.FunQry("SELECT code_morakhasi FROM p_av_moarefi_morakhasi where code_morakhasi ='" & Val(TextboxX_chekadAll1.Text) & "'", ClsFunction.DataType.DataTable)

                Dim cmd As New SqlClient.SqlCommand

                cmd.Connection = ClsFunction.setcon()
                ' No row with this code exists, so the leave is inserted. An empty box takes a new
                ' code from max_code_morakhasi; a typed code whose row is missing is inserted
                ' under that same code.
                If dt.Rows.Count < 1 Then
                    If Trim(TextboxX_chekadAll1.Text) = "" Then _
                    code_morakhasi_in = max_code_morakhasi()
                    cmd.CommandText = "insert into p_av_moarefi_morakhasi(code_morakhasi, name_karkard, code_makhfi_karkard, code_estekhdam, noe_morakhasi, megyas, sabt, flag)values(@code_morakhasi, @name_karkard, @code_makhfi_karkard, @code_estekhdam, @noe_morakhasi, @megyas, @sabt, @flag)"

                    cmd.Parameters.AddWithValue("@code_morakhasi", code_morakhasi_in)

                Else
                    ' The update rewrites every column except the code, and it is matched by the
                    ' code in the box.
                    cmd.CommandText = " update p_av_moarefi_morakhasi set name_karkard=@name_karkard, code_makhfi_karkard=@code_makhfi_karkard, code_estekhdam=@code_estekhdam, noe_morakhasi=@noe_morakhasi, megyas=@megyas, sabt=@sabt, flag=@flag where code_morakhasi ='" & Val(TextboxX_chekadAll1.Text) & "'"

                End If
                cmd.Parameters.AddWithValue("@name_karkard", Trim(TextBoxX1.Text))
                cmd.Parameters.AddWithValue("@code_makhfi_karkard", code_makhfi_karkard)
                cmd.Parameters.AddWithValue("@code_estekhdam", code_estekhdam)
                cmd.Parameters.AddWithValue("@noe_morakhasi", Trim(ComboBox2.Text))
                cmd.Parameters.AddWithValue("@megyas", Trim(megyas.Text))
                ' Every save stores sabt as 1 and flag as 0, whether it inserts or updates.
                cmd.Parameters.AddWithValue("@sabt", 1)
                cmd.Parameters.AddWithValue("@flag", 0)
                Try
                    cmd.ExecuteNonQuery()
                Catch se As SqlException
                    ' A foreign-key error is shown with its own message and the picker reopens;
                    ' the function returns False.
                    If InStr(se.Message, "FOREIGN KEY") <> 0 Then
                        Pmsgbox.ShowMessage(1, "اطلاعات فوق توسط کاربر دیگری حذف شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        TextBoxX1.Focus()
                        F1_Frm_Av_karkard.frm_name = "morakhasi"
                        F1_Frm_Av_karkard.ShowDialog()
                        F1_Frm_Av_karkard.Dispose()
                        Exit Function
                    End If
                    ' Any other SQL error is shown as its raw message, and the function returns
                    ' False.
                    Pmsgbox.ShowMessage(1, se.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Exit Function
                End Try
                ' On success the code is written back into the box, so the next save of this leave
                ' is an update, and the feature tab is shown.
                saveToolStripButton.Enabled = False
                TextboxX_chekadAll1.Text = code_morakhasi_in
                Me.TabControl2.SelectedTab = TabItem4
                sabt_morakhasi = True

            End If
        End If


    End Function

    ''' <summary>
    ''' Escapes text for a DataView RowFilter LIKE pattern: "50%" becomes "50[%]" and "a'b" becomes
    ''' "a''b".
    ''' </summary>
    Private Function escape_like(ByVal s As String) As String
        Dim sb As New System.Text.StringBuilder
        For Each c As Char In s
            Select Case c
                ' Inside a filter LIKE, * and % are wildcards and brackets escape, so each of
                ' these four characters is wrapped in brackets to match literally.
                Case "["c, "]"c, "*"c, "%"c
                    sb.Append("[").Append(c).Append("]")
                ' Doubling a quote keeps it from ending the quoted literal in the filter.
                Case "'"c
                    sb.Append("''")
                Case Else
                    sb.Append(c)
            End Select
        Next
        Return sb.ToString()
    End Function

End Class
