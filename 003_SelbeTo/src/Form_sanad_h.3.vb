' Loads, shows and tidies accounting vouchers in this form. Each voucher has a header row in
' sanad1 and line rows in sanad2, and every query is limited to the current salmali and the
' code_a, code_sh, code_b, code_da and code_dy keys. Typing a number in TextBox1 runs db_show_k.
' It first deletes the empty lines and leftover header of the voucher that was loaded before, then
' loads the new header and calls db_show to fill the grid and the totals. The form fields id, mh,
' m_r, m_c and mab carry state between these methods and the grid edit handlers, and max_sh_chek
' takes the next unused cheque number for the selected row's accounts.
Imports System.Data.SqlClient
Imports System.Math
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Partial Public Class Form_sanad_h
    Inherits System.Windows.Forms.Form

    Sub db_show()

        ' shomareA shows the numeric shomare when chek is '1' and sh_fish otherwise. For example,
        ' chek '1' with shomare 5021 shows "5021". Row is a 1-based sequence in r order that is
        ' used only for display.
        dtab_d = objDbfunctions.FunQry(" select  *,ROW_NUMBER()    OVER(ORDER BY r ) AS Row,case when chek='1' then cast(shomare as nvarchar(50)) else sh_fish end as shomareA  from sanad2 where code_s =" & Val(Me.TextBox1.Text) & " and salmali=" & Val(id_salmali) & " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' order by r ", ClsFunction.DataType.DataTable)
        DataGridView1.DataSource = Nothing

        With Me.DataGridView1
            ' Columns are bound by fixed index instead of being generated. Other methods read
            ' cells by these indexes (1, 2 and 6 in CellBeginEdit; 4 and 5 as amounts; 7 to 10 and
            ' 15 as account codes in max_sh_chek), so reordering columns here breaks them.
            .AutoGenerateColumns = False
            .DataSource = dtab_d
            .Columns(0).DataPropertyName = "Row"
            .Columns(1).DataPropertyName = "code_h"
            .Columns(2).DataPropertyName = "code_mh"

            .Columns(3).DataPropertyName = "sharh_articl"
            .Columns(4).DataPropertyName = "mab_bad"
            .Columns(5).DataPropertyName = "mab_bas"
            .Columns(6).DataPropertyName = "shomareA"
            .Columns(7).DataPropertyName = "code_g"
            .Columns(8).DataPropertyName = "code_k"
            .Columns(9).DataPropertyName = "code_m"
            .Columns(10).DataPropertyName = "code_t"
            .Columns(11).DataPropertyName = "noe_atf"
            .Columns(12).DataPropertyName = "chek"
            .Columns(13).DataPropertyName = "code_goroh"
            .Columns(14).DataPropertyName = "code_zirgoroh"
            .Columns(15).DataPropertyName = "code_t2"
            .Columns(16).DataPropertyName = "sh_atf"
            .Columns(17).DataPropertyName = "r"

        End With
        Me.TextBox2.ReadOnly = False
        ' CurrentRow can be Nothing even when rows exist, which is why the deselect sits in a Try.
        If DataGridView1.Rows.Count > 0 Then
            Try
                DataGridView1.CurrentRow.Selected = False
            Catch ex As Exception

            End Try
        End If

        Try
            ' Debits from column 4 and credits from column 5 are summed. For example, rows 100/0
            ' and 0/40 give TextBox5 = 100, TextBox4 = 40 and TextBox11 = 60. An empty or
            ' non-numeric cell throws, which stops the loop, and the three boxes then keep their
            ' earlier text.
            Dim jam_bad As Decimal
            Dim jam_bas As Decimal
            jam_bad = 0
            jam_bas = 0
            For i As Integer = 0 To DataGridView1.Rows.Count - 1
                jam_bad += CDec(DataGridView1.Rows(i).Cells(4).Value.ToString)
                jam_bas += CDec(DataGridView1.Rows(i).Cells(5).Value.ToString)

            Next
            TextBox5.Text = jam_bad
            TextBox4.Text = jam_bas
            TextBox11.Text = jam_bad - jam_bas
        Catch ex As Exception

        End Try

        Dim alternateRows As New DataGridViewCellStyle
        alternateRows.BackColor = Color.WhiteSmoke  'خاکستری
        DataGridView1.AlternatingRowsDefaultCellStyle = alternateRows

    End Sub
    Sub db_show_k()
        Try
            ' id holds the number of the voucher that was loaded last. When the typed number
            ' differs, that earlier voucher is cleaned up before the new one is read.
            If Val(TextBox1.Text) <> id Then
                Dim cmd As New SqlCommand
                cmd.Connection = con

                ' Removes lines that have both amounts at zero or no code_h, meaning lines that
                ' were started but never filled in.
                cmd.CommandText = " delete from  sanad2  where code_s='" & id & "' and ((mab_bad=0 and mab_bas=0) or (code_h='0' or code_h is null or  code_h=''  )) and salmali='" & id_salmali & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'"
                cmd.CommandType = CommandType.Text
                cmd.ExecuteNonQuery()

                ' Deletes the header only when no sanad2 line with that code_s is left in the same
                ' scope. It has to run after the line delete above so that an all-empty voucher
                ' disappears completely.
                cmd.CommandText = " delete from  sanad1 where code_s='" & id & "' and code_s not in (select  code_s from sanad2 where  salmali='" & id_salmali & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "') and salmali='" & id_salmali & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'"
                cmd.CommandType = CommandType.Text
                cmd.ExecuteNonQuery()

                ' Removes zamayem rows of the earlier voucher under the same rule that no sanad2
                ' lines remain.
                objDbfunctions.FunQry("delete  from zamayem where code_s =" & id & " and salmali=" & Val(id_salmali) & " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and code_s not in (select  code_s from sanad2 where  salmali='" & id_salmali & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "')  ", ClsFunction.DataType.DataTable)

                Dim cmd1 As New SqlCommand
                cmd1.Connection = con

                ' Sets the header's id column back to '0' when the form moves away from it. If the
                ' header was deleted just above, this matches no row.
                cmd1.CommandText = " update sanad1 set id='0' where code_s='" & id & "' and salmali='" & id_salmali & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'"
                cmd1.CommandType = CommandType.Text
                cmd1.ExecuteNonQuery()
                id = 0
            End If

            Dim dt1 As New DataTable
            dt1 = objDbfunctions.FunQry(" select * from sanad1 where code_s =" & Val(TextBox1.Text) & " and salmali=" & Val(id_salmali) & " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)

            If dt1.Rows.Count > 0 Then
                ' The header exists, so the typed number becomes the tracked id and the header's
                ' id column is set to '1' while it is shown.
                id = Val(TextBox1.Text)

                Dim cmd0 As New SqlCommand
                cmd0.Connection = con
                cmd0.CommandText = " update sanad1 set id='1' where code_s=@code_s and salmali='" & id_salmali & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'"
                cmd0.CommandType = CommandType.Text
                cmd0.Parameters.AddWithValue("@code_s", TextBox1.Text)
                cmd0.ExecuteNonQuery()

                Me.TextBox2.Text = Trim(dt1.Rows(0)("date_s").ToString)
                Me.TextBox3.Text = Trim(dt1.Rows(0)("sharh").ToString)

                ' A nonzero value in sabt_m or sabt_g ticks the box, and zero or a non-numeric
                ' value leaves it clear.
                CheckBox2.Checked = IIf(Val(dt1.Rows(0)("sabt_m")) = 0, False, True)
                CheckBox3.Checked = IIf(Val(dt1.Rows(0)("sabt_g")) = 0, False, True)

                ' The grid is filled after the header fields, so the lines and totals belong to
                ' the same voucher.
                db_show()


                Try
                    CheckBox1.Checked = IIf(Val(dt1.Rows(0)("taraz")) = 0, False, True)
                Catch ex As Exception

                End Try
            Else
                ' No header was found, so the form is blanked. id still takes the typed number,
                ' which means the next change will run the cleanup for it.
                reset()
                TextBox1.Focus()
                id = Val(TextBox1.Text)
            End If

        Catch ex As Exception
            Pmsgbox.ShowMessage(1, ex.Message, "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try


    End Sub

    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged

        ' This runs on every keystroke. Typing "12" loads voucher 1 and then voucher 12, and on
        ' the way it removes voucher 1 if it held only empty lines.
        db_show_k()
        Me.ListBox1.Items.Clear()
        Me.TextBoxX1.Clear()

        Try

            Me.TextBox2.Enabled = True
            Dim dtab_mo As DataTable
            ' When any line of this voucher has an sh_atf above zero, the date box is disabled and
            ' the method returns early.
            dtab_mo = objDbfunctions.FunQry(" select sh_atf from sanad2 where sh_atf > 0 and  salmali='" & id_salmali & "' and code_s='" & Val(Trim(Me.TextBox1.Text)) & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)
            If dtab_mo.Rows.Count > 0 Then
                Me.TextBox2.Enabled = False
                Return

            End If
        Catch ex As Exception

        End Try

        ' This is reached only when no line has an sh_atf. A voucher marked sabt_m also locks the
        ' date.
        If Me.CheckBox2.Checked = True Then
            Me.TextBox2.Enabled = False
        End If

    End Sub

    Private Function insert() As Boolean

    End Function
    Private Sub insert1()

    End Sub

    Private Sub TextBox3_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox3.KeyDown

    End Sub

    Private Sub sabt1()


    End Sub

    Public Sub sabt2()


    End Sub

    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub کپیسطرToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)


    End Sub

    Private Sub del_k()

    End Sub
    Private Sub NewToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewToolStripButton.Click
        ne()
    End Sub
    Private Sub sabt()


    End Sub
    Private Sub b_sabt()
    End Sub
    Private Sub del()
    End Sub
    Sub ne()
        ' Starts a new voucher entry.
        Call ChekShomareChek()
        Me.TextBox2.ReadOnly = False
        ' Clearing TextBox1 raises TextChanged, so db_show_k runs with Val("") = 0. That cleans up
        ' the voucher that was open before the rest of the form is reset.
        Me.TextBox1.Clear()
        ' These are reset to the starting values the grid edit logic works from, with m_r at -2
        ' rather than a row index.
        Me.j = -1
        Me.k = -1
        Me.mh = 0
        Me.m_r = -2
        Me.ListBox1.Items.Clear()
        Me.TextBox2.Text = date_roze
        Me.TextBox3.Clear()
        Me.CheckBox1.Checked = False
        Me.CheckBox2.Checked = False
        Me.CheckBox3.Checked = False
        Me.DataGridView1.DataSource = Nothing
        Me.TextBox4.Clear()
        Me.TextBox5.Clear()
        Me.TextBox11.Clear()
        Me.TextBoxX1.Clear()
        Me.TextBoxX3.Text = ""
        Me.ActiveControl = Me.TextBox2
        Me.TextBox2.SelectAll()
    End Sub


    Private Sub DataGridView1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox3.KeyUp, TextBox2.KeyUp, TextBox1.KeyUp, BindingNavigator1.KeyUp
    End Sub
    Private Sub DataGridView1_CellBeginEdit(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles DataGridView1.CellBeginEdit
        ' Captures code_h, code_mh, the row index and shomareA before the edit, so the edit
        ' handlers can compare against them.
        ch = Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString())
        mh = Trim(DataGridView1.CurrentRow.Cells(2).Value.ToString())
        m_r = DataGridView1.CurrentCell.RowIndex
        sh_shek = Trim(DataGridView1.CurrentRow.Cells(6).Value.ToString())
        mab = 0
        Try
            ' When debit column 4 is being edited but the row already has a credit, m_c points to
            ' the credit column instead. For example, a row with 0 debit and 250 credit gives m_c
            ' = 5 and mab = 250. If the amount cell is empty, the conversion throws, mab stays 0
            ' and m_c keeps its earlier value.
            If Me.DataGridView1.CurrentCell.ColumnIndex = 4 Then

                If CDec(DataGridView1.CurrentRow.Cells(5).Value.ToString) > 0 Then
                    m_c = 5
                    mab = CDec(DataGridView1.CurrentRow.Cells(5).Value.ToString())

                Else
                    m_c = 4
                    mab = CDec(DataGridView1.CurrentRow.Cells(4).Value.ToString())
                End If

            End If
        Catch ex As Exception

        End Try
        Try
            ' This is the mirror case for credit column 5: an existing debit makes m_c 4, and mab
            ' takes that debit.
            If Me.DataGridView1.CurrentCell.ColumnIndex = 5 Then

                If CDec(DataGridView1.CurrentRow.Cells(4).Value.ToString) > 0 Then
                    m_c = 4
                    mab = CDec(DataGridView1.CurrentRow.Cells(4).Value.ToString())

                Else
                    m_c = 5
                    mab = CDec(DataGridView1.CurrentRow.Cells(5).Value.ToString())
                End If

            End If
        Catch ex As Exception

        End Try

    End Sub
    Private Sub DataGridView1_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        Try
            DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.LightSkyBlue
        Catch ex As Exception

        End Try

        ' The row highlight colour is set first, then the shared enter_moshkhat routine handles
        ' the clicked row.
        Call enter_moshkhat()
    End Sub
    ''' <summary>
    ''' Returns the lowest unused cheque number for the current row's account codes (columns 7 to 10
    ''' and 15) within the current scope. It returns 0 when the query fails.
    ''' </summary>
    Public Function max_sh_chek() As Decimal
        max_sh_chek = 0
        Try

            ' Only cheques whose vazeat is 0 or null count as unused. MIN picks the lowest one, so
            ' cheques are handed out in ascending order.
            max_sh_chek = Val(objDbfunctions.FunQry(" SELECT min(sh_chek)  FROM moror_dasta_chek where  code_gb ='" & Val(DataGridView1.CurrentRow.Cells(7).Value.ToString) & "'  and  code_kb ='" & Val(DataGridView1.CurrentRow.Cells(8).Value.ToString) & "'and code_mb ='" & Val(DataGridView1.CurrentRow.Cells(9).Value.ToString) & "' and  code_tb ='" & Val(DataGridView1.CurrentRow.Cells(10).Value.ToString) & "'  and  code_t2b ='" & Val(DataGridView1.CurrentRow.Cells(15).Value.ToString) & "'  and  salmali='" & id_salmali & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and (vazeat=0 or vazeat is null)", ClsFunction.DataType.Int64).ToString)

            ' Marks the selected cheque number as used, so each call takes up one number and the
            ' next call returns the following one.
            Dim cmd0 As New SqlCommand
            cmd0.Connection = con
            'vazeat = 1 =estefade shode
            cmd0.CommandText = " update moror_dasta_chek set vazeat=@vazeat   where code_gb ='" & Val(DataGridView1.CurrentRow.Cells(7).Value.ToString) & "'  and  code_kb ='" & Val(DataGridView1.CurrentRow.Cells(8).Value.ToString) & "'and code_mb ='" & Val(DataGridView1.CurrentRow.Cells(9).Value.ToString) & "' and  code_tb ='" & Val(DataGridView1.CurrentRow.Cells(10).Value.ToString) & "' and  code_t2b ='" & Val(DataGridView1.CurrentRow.Cells(15).Value.ToString) & "'   and sh_chek='" & max_sh_chek & "' and  salmali='" & id_salmali & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' "
            cmd0.CommandType = CommandType.Text
            cmd0.Parameters.AddWithValue("@vazeat", "1")
            cmd0.ExecuteNonQuery()

        Catch ex As Exception

        End Try
    End Function
End Class
