' Lets the user browse, delete and edit the header of records in vosol_bargashti1, whose lines sit
' in vosol_bargashti2. Every query is limited to one scope: the fiscal year plus the five codes in
' set_data, and AddKeyParameters binds them together with the record code. The code in t1 is the
' shared state that the navigation buttons, the Shown handler and the filter keys set, and that
' deletion and sabt1 read. The same guard on t3, t1 and t5 blocks navigation and closing while a
' record is in a certain state. Option Compare Text makes this file's string comparisons
' case-insensitive.
Option Compare Text
Imports System.Data.SqlClient
Partial Public Class Form_Kh_Vosol1
    Inherits System.Windows.Forms.Form

    Private Sub AddKeyParameters(ByVal cmd As SqlCommand, ByVal code As String)
        ' Nothing is swapped for an empty string so each placeholder receives a value rather than
        ' a null parameter.
        cmd.Parameters.AddWithValue("@code", If(code, ""))
        cmd.Parameters.AddWithValue("@salmali", If(CStr(set_data.id_salmali), ""))
        cmd.Parameters.AddWithValue("@code_a", If(set_data.code_a, ""))
        cmd.Parameters.AddWithValue("@code_sh", If(set_data.code_sh, ""))
        cmd.Parameters.AddWithValue("@code_b", If(set_data.code_b, ""))
        cmd.Parameters.AddWithValue("@code_da", If(set_data.code_da, ""))
        cmd.Parameters.AddWithValue("@code_dy", If(set_data.code_dy, ""))
    End Sub

#Region "لغو"

    Private Sub ToolStripButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click
        Try

        Catch ex As Exception

        End Try
        ' Moving on is allowed when t3 has text, or when t1 or t5 is blank; with t1="12", t5
        ' filled and t3 blank it falls to the message instead.
        If Trim(t3.Text) <> "" Or Trim(t1.Text) = "" Or Trim(t5.Text) = "" Then
            Dim da As New SqlDataAdapter
            Dim ds As New DataSet
            da.SelectCommand = New SqlCommand
            da.SelectCommand.Connection = ClsFunction.setcon()
            ' MIN over codes greater than the current one gives the nearest following code in
            ' scope; when none exists MIN returns NULL.
            da.SelectCommand.CommandText = "SELECT min(code)  FROM  vosol_bargashti1  where  code > @code and salmali=@salmali  and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy  "
            AddKeyParameters(da.SelectCommand, t1.Text)
            da.SelectCommand.CommandType = CommandType.Text
            da.Fill(ds, "factor_forosh1")
            ' The NULL case leaves t1 unchanged, so stepping past the last record does nothing.
            If Not IsDBNull(ds.Tables("factor_forosh1").Rows(0).Item(0)) Then
                t1.Text = ds.Tables("factor_forosh1").Rows(0).Item(0)
            End If
            ds = Nothing
            Exit Sub
        Else
            Pmsgbox.ShowMessage(1, "فرم شماره " & t1.Text & " ثبت نشده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)


        End If
    End Sub

    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        Try

        Catch ex As Exception

        End Try
        ' Same guard as the other navigation button: the empty Then branch continues, and the Else
        ' warns and returns.
        If Trim(t3.Text) <> "" Or Trim(t1.Text) = "" Or Trim(t5.Text) = "" Then
        Else
            Pmsgbox.ShowMessage(1, "فرم شماره " & t1.Text & " ثبت نشده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

            Return
        End If
        Try
            ' The highest code in scope is run through Val and ToString, so t1 always receives
            ' numeric text; any failure in the query clears t1 instead.
            t1.Text = Val(objDbfunctions.FunQry("SELECT max(code) FROM  vosol_bargashti1  where  salmali='" & set_data.id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.Int16).ToString())

        Catch ex As Exception
            t1.Clear()
        End Try
    End Sub

    Private Sub reset()
        Try

        Catch ex As Exception

        End Try
        ' Setting a space first means t1's Text always changes, and so raises TextChanged, even
        ' when it was already empty.
        t1.Text = " "
        t1.Clear()
        t2.Focus()
        ListBox1.Clear()
        ListBox2.Clear()
        ListBox3.Clear()
        ListBox5.Clear()
        ListBox6.Clear()
        c1.SelectedIndex = 0
    End Sub

    Private Sub NewToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewToolStripButton.Click
        ' Lets the F2 key path and the button share one gate on the button's enabled state.
        If Not NewToolStripButton.Enabled Then Return
        reset()
    End Sub
#End Region

    Private Sub delelet()
        ' Disabling ToolStripButton1 also blocks the F5 key, which calls this method directly.
        If Not ToolStripButton1.Enabled Then Return
        Try

        Catch ex As Exception

        End Try
        ' When test_shabake reports false, the record is treated as opened by namekarbar, and
        ' deletion stops with t1 focused.
        If test_shabake() = False Then
            Pmsgbox.ShowMessage(1, " کد شماره " & t1.Text & " توسط کاربر " & namekarbar & " باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

            t1.Focus()
            Exit Sub
        End If
        If DataGridView1.Rows.Count > 0 Then
            ' chek_in_sandog is checked for every grid row, and the first row that fails aborts
            ' the delete with no message from this method.
            For i As Integer = 0 To DataGridView1.Rows.Count - 1
                If Not chek_in_sandog(i, 2) Then Exit Sub
            Next
        End If
        ' Deletion is only attempted when t3 is empty; otherwise the user is told the form is
        ' registered.
        If t3.Text = "" Then

            Dim da As New SqlDataAdapter
            Dim ds As New DataSet
            da.SelectCommand = New SqlCommand
            da.SelectCommand.Connection = ClsFunction.setcon()
            da.SelectCommand.CommandText = "SELECT * FROM  vosol_bargashti1  where code=@code and salmali=@salmali  and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy  "
            AddKeyParameters(da.SelectCommand, t1.Text)
            da.SelectCommand.CommandType = CommandType.Text
            da.Fill(ds, "factor_forosh1")
            ' The record must exist in the current scope before confirmation is asked; a missing
            ' code only produces a message.
            If ds.Tables("factor_forosh1").Rows.Count > 0 Then

                ' Button1 is the default, so Enter confirms; any other answer exits before
                ' anything is deleted.
                If Pmsgbox.ShowMessage(1, "آیا می خواهید فرم شماره" & t1.Text & "حذف شود؟", "پیغام ", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = System.Windows.Forms.DialogResult.Yes Then
                Else
                    Exit Sub
                End If


                ' One command is reused for three statements, and the parameters bound below stay
                ' attached for all of them.
                Dim cmd As New SqlCommand
                cmd.Connection = ClsFunction.setcon()
                cmd.CommandText = " delete from vosol_bargashti1 where code=@code and salmali=@salmali  and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy  "
                AddKeyParameters(cmd, t1.Text)
                cmd.CommandType = CommandType.Text
                cmd.ExecuteNonQuery()

                ' Cheques in daryaft2 referenced by this record's lines are set back to
                ' 'nazdebank'. This must run before the lines are deleted, because the subquery
                ' reads vosol_bargashti2.
                cmd.CommandText = "update daryaft2 set vaziat='nazdebank',vaziat_farsi=N'نزد بانک' where id in (select id_chek from vosol_bargashti2 where code=@code and salmali=@salmali  and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy   ) and  salmali=@salmali  and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy  "
                cmd.CommandType = CommandType.Text
                cmd.ExecuteNonQuery()

                cmd.CommandText = " delete from vosol_bargashti2 where code=@code and salmali=@salmali  and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy  "
                cmd.CommandType = CommandType.Text
                cmd.ExecuteNonQuery()


                t1.Text = ""

                ' reset clears t1 and the detail boxes after a successful delete.
                reset()
            Else
                Pmsgbox.ShowMessage(1, "فرم شماره " & t1.Text & " موجود نمی باشد", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            End If
            ds = Nothing
        Else
            Pmsgbox.ShowMessage(1, "فرم شماره " & t1.Text & " ثبت شده است", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End If

    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        delelet()
    End Sub

    ''' <summary>
    ''' Fills the five detail boxes from cells 32 to 36 of the grid's current row. If there is no
    ''' current row or a cell is Nothing, the exception is swallowed and the boxes stay cleared.
    ''' </summary>
    Public Sub enter_moshkhat()
        Try
            ListBox1.Clear()
            ListBox2.Clear()
            ListBox6.Clear()
            ListBox5.Clear()
            ListBox3.Clear()
            ListBox1.Text = Trim(DataGridView1.CurrentRow.Cells(32).Value.ToString)
            ListBox2.Text = Trim(DataGridView1.CurrentRow.Cells(33).Value.ToString)
            ListBox6.Text = Trim(DataGridView1.CurrentRow.Cells(34).Value.ToString)
            ListBox5.Text = Trim(DataGridView1.CurrentRow.Cells(35).Value.ToString)
            ListBox3.Text = Trim(DataGridView1.CurrentRow.Cells(36).Value.ToString)


        Catch ex As Exception

        End Try
    End Sub

    Private Sub DataGridView1_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        enter_moshkhat()
    End Sub

    Private Sub DataGridView1_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyUp
        Call enter_moshkhat()
        Try
            ' And evaluates every operand, so CurrentCell is read even for non-space keys; if it
            ' is Nothing the exception is caught. Val treats an empty t3 as 0.
            If e.KeyCode = Keys.Space And Val(t3.Text) = 0 And DataGridView1.CurrentCell.ColumnIndex = 6 Then
                ' A DBNull cell counts as unchecked, so Space sets it to True.
                If Not IsDBNull(DataGridView1.CurrentRow.Cells(6).Value) Then
                    If DataGridView1.CurrentRow.Cells(6).Value = True Then
                        DataGridView1.CurrentRow.Cells(6).Value = False

                    Else
                        DataGridView1.CurrentRow.Cells(6).Value = True
                    End If
                Else
                    DataGridView1.CurrentRow.Cells(6).Value = True
                End If
                ' Commits the toggled value through endedit after the cell is changed
                ' programmatically.
                Call endedit()
            End If
        Catch ex As Exception

        End Try

    End Sub

#Region "set data"

    Private Sub Form_Kh_Vosol_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' When NoeMali is 4, GroupBox2 is hidden, along with columns 8–10 of DataGridView2 and
        ' 8–11 of DataGridView1.
        If set_narmafzar.NoeMali = 4 Then
            GroupBox2.Visible = False


            DataGridView2.Columns(8).Visible = False
            DataGridView2.Columns(9).Visible = False
            DataGridView2.Columns(10).Visible = False
            DataGridView1.Columns(8).Visible = False
            DataGridView1.Columns(9).Visible = False
            DataGridView1.Columns(10).Visible = False
            DataGridView1.Columns(11).Visible = False

        End If

    End Sub

#End Region

    Private Sub Form_Kh_Nagd_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' reset runs first so that a code taken from another open form lands in a cleared form.
        reset()
        Try
            ' If both source forms are visible, the second block runs later and its code
            ' overwrites the first. Val strips non-numeric trailing text, and any failure leaves
            ' t1 empty.
            If Form_sanad_ha1a.Visible Then
                t1.Text = Val(Form_sanad_ha1a.DataGridView1.CurrentRow.Cells(17).Value.ToString)
            End If
            If Form_Kh_Daftar_As_Daryaftani.Visible Then
                ' Tab 0 reads DataGridView1's current cell; any other tab reads DataGridView11's.
                If Form_Kh_Daftar_As_Daryaftani.TabControl1.SelectedTabIndex = 0 Then
                    t1.Text = Val(Form_Kh_Daftar_As_Daryaftani.DataGridView1.CurrentCell.Value.ToString)
                Else
                    t1.Text = Val(Form_Kh_Daftar_As_Daryaftani.DataGridView11.CurrentCell.Value.ToString)
                End If
            End If
        Catch ex As Exception

        End Try
        Dim altRowStyle As New DataGridViewCellStyle
        altRowStyle.BackColor = Color.WhiteSmoke
        DataGridView1.AlternatingRowsDefaultCellStyle = altRowStyle
    End Sub
#Region "not nesasery"
    Private Sub Form_Kh_Daryaft_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        t1.Clear()
    End Sub

    Private Sub Form_Kh_Daryaft_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try

        Catch ex As Exception

        End Try
        ' Closing is cancelled under the same condition that blocks navigation: t3 blank while t1
        ' and t5 both have text.
        If Trim(t3.Text) <> "" Or Trim(t1.Text) = "" Or Trim(t5.Text) = "" Then
        Else
            Pmsgbox.ShowMessage(1, "فرم شماره " & t1.Text & " ثبت نشده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

            e.Cancel = True
        End If
    End Sub

#End Region


    ''' <summary>
    ''' Function keys mirror the toolbar actions. F2 honours the New button's enabled state and F5
    ''' goes through delelet's own checks.
    ''' </summary>
    Private Sub Form_Kh_Daryaft_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
        If e.KeyCode = Keys.F2 Then
            If Not NewToolStripButton.Enabled Then Return
            reset()
        End If
        If e.KeyCode = Keys.F5 Then
            Call delelet()
        End If
        If e.KeyCode = Keys.F8 Then
            Call b_sabt()
        End If
        If e.KeyCode = Keys.F4 Then
            Call sabt()
        End If

        If e.KeyCode = Keys.F3 Then
            ' The filter dialog opens only after the same test_shabake check used by delete.
            If test_shabake() = False Then
                Pmsgbox.ShowMessage(1, " کد شماره " & t1.Text & " توسط کاربر " & namekarbar & " باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

                t1.Focus()
                Exit Sub
            End If
            Form_Kh_Vosol_Filter.ShowDialog()
            ' Disposing after ShowDialog makes the next F3 create a fresh default instance of the
            ' filter form.
            Form_Kh_Vosol_Filter.Dispose()
        End If
        If e.KeyCode = Keys.F6 Then
            Call print()
        End If
    End Sub
    ''' <summary>
    ''' Writes the date, description and the two radio states back to the header row; a failure
    ''' shows the exception message.
    ''' </summary>
    Sub sabt1()

        Try
            Dim cmd As New SqlCommand
            cmd.Connection = ClsFunction.setcon()
            cmd.CommandText = "update  vosol_bargashti1 set date=@date,sharh=@sharh,vosol=@vosol,Bargashtsandog=@Bargashtsandog where code=@code and salmali=@salmali  and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy  "
            ' Val normalises the key, so " 12 " and "12abc" both become "12" and a blank t1
            ' becomes "0".
            AddKeyParameters(cmd, CStr(Val(t1.Text)))
            cmd.Parameters.AddWithValue("@date", t2.Text)
            cmd.Parameters.AddWithValue("@sharh", t4.Text)
            cmd.Parameters.AddWithValue("@vosol", r1.Checked)
            cmd.Parameters.AddWithValue("@Bargashtsandog", r3.Checked)
            ' A failed update is reported to the user; a code matching no row changes
            ' nothing and reports nothing.
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            Pmsgbox.ShowMessage(1, ex.Message, "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try

    End Sub

End Class
