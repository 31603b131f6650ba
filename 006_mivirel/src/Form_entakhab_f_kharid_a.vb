' Lets the user pick a purchase invoice and copies its item lines into the invoice being edited on
' Form_factor_b_kharid_A. When shown, the form reads that form's fiscal-year name, checkbox, code
' boxes and cutoff date, and lists the matching factor_kharid1 invoices in DataGridView2.
' Double-click, Enter, F12 or ToolStripButton1 runs close1. close1 clears earlier copied or
' zero-amount lines from factor_b_kharid2, appends the chosen invoice's factor_kharid2 lines after
' the highest remaining line number, then updates fields on Form_factor_b_kharid_A and closes.
' Every query uses the shared Form_voroda.con, which must already be open because ExecuteNonQuery
' does not open it.
Imports System.Data.SqlClient

Public Class Form_entakhab_f_kharid_a
    Dim con As New SqlConnection(Trim(Form_main.TextBox1.Text))
    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        ' Closes the picker without copying anything, as ToolStripButton2 does.
        Me.Close()
    End Sub
    ''' <summary>
    ''' Runs each time the form is shown, so the list always reflects the target form's current
    ''' filters.
    ''' </summary>
    Private Sub Form19e_f_kharid_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown

        With Form_factor_b_kharid_A

            Dim da_k As New SqlDataAdapter
            Dim ds_k As New DataSet
            da_k.SelectCommand = New SqlCommand
            da_k.SelectCommand.Connection = Form_voroda.con
            ' Turns the fiscal-year name into its code; if no row matches, Rows(0) below throws,
            ' and this handler has no Try around it.
            da_k.SelectCommand.CommandText = "SELECT code FROM sal_mali  where  name=@name"
            da_k.SelectCommand.Parameters.AddWithValue("@name", Trim(Form_factor_b_kharid_A.ComboBox1.Text))
            da_k.Fill(ds_k, "sal_mali")
            ' Clearing the parameters lets the same command object be reused with a different
            ' parameter set.
            da_k.SelectCommand.Parameters.Clear()
            ' Unchecked lists invoices for the customer and the other code in TextBox6 and
            ' TextBox7 with a non-zero document number; checked lists invoices flagged nagde with
            ' a non-empty document number, for any customer.
            If .CheckBox1.Checked = False Then
                ' The two codes are put into the text through Val, so a non-numeric entry becomes
                ' 0 and matches code 0.
                da_k.SelectCommand.CommandText = "SELECT code_f , date FROM factor_kharid1  where ( salmali=@salmali )" & _
                                                 " and code_k=" & Val(.TextBox6.Text) _
                                                 & " and code_m=" & Val(.TextBox7.Text) _
                                                 & "  and sh_sanad <> 0  and sh_sanad is not null  and date<=@date"
            Else
                da_k.SelectCommand.CommandText = "SELECT code_f , date FROM factor_kharid1  where ( salmali=@salmali ) and nagde='true' and sh_sanad <>''" & _
                                                  " and  date<=@date "
            End If
            da_k.SelectCommand.Parameters.AddWithValue("@salmali", Convert.ToString(ds_k.Tables("sal_mali").Rows(0).Item(0)))
            da_k.SelectCommand.Parameters.AddWithValue("@date", Trim(.TextBox2.Text))
            da_k.SelectCommand.CommandType = CommandType.Text
            ' The second Fill adds factor_kh1 to the same DataSet that already holds sal_mali.
            da_k.Fill(ds_k, "factor_kh1")
            DataGridView2.DataSource = Nothing
            ' The grid keeps its designer columns: column 0 holds a row number, 1 holds code_f and
            ' 2 holds date, and close1 reads Cells(1) as the chosen invoice code.
            DataGridView2.AutoGenerateColumns = False
            Dim dv As DataView
            dv = New DataView(ds_k.Tables("factor_kh1"))
            ' Sorting the view means the row numbers written below follow code_f order.
            dv.Sort = "code_f"
            DataGridView2.DataSource = dv
            DataGridView2.Columns(1).DataPropertyName = "code_f"
            DataGridView2.Columns(2).DataPropertyName = "date"
            ' The DataView still holds the table, so dropping the DataSet variable leaves the grid
            ' filled.
            ds_k = Nothing

            ' Datagridview Style
            Dim dgvCellStyle_S22 As New DataGridViewCellStyle
            dgvCellStyle_S22.Alignment = DataGridViewContentAlignment.BottomRight
            Dim rowHStyle_222 As New DataGridViewCellStyle
            rowHStyle_222.BackColor = Color.WhiteSmoke
            Me.DataGridView2.AlternatingRowsDefaultCellStyle = rowHStyle_222
            Dim DataGridView_Taradof As New DataGridViewCellStyle
            DataGridView_Taradof.Format = "c"
            DataGridView_Taradof.Alignment = DataGridViewContentAlignment.MiddleRight
            ' End Datagridview Style
            If DataGridView2.RowCount > 0 Then
                ' Writes 1-based numbers into the unbound column: three invoices get 1, 2 and 3.
                For i As Integer = 0 To DataGridView2.RowCount - 1
                    DataGridView2.Rows(i).Cells(0).Value = i + 1
                Next
            End If

            ' Focus on the grid lets Enter and F12 act at once.
            Me.ActiveControl = DataGridView2
        End With
    End Sub
    Private Sub close1()
        ' No transaction wraps the delete, inserts and update, and the Catch below only shows the error.
        ' A failure partway keeps whatever already ran and leaves this picker open.
        Try

            ' With an empty list nothing happens and the picker stays open.
            If DataGridView2.Rows.Count > 0 Then
                Dim cmd_del As New SqlCommand
                cmd_del.Connection = Form_voroda.con
                ' Removes lines of this invoice that have no mablag_k or carry a code_f. Picking
                ' again therefore replaces lines copied earlier instead of adding to them. Lines
                ' with an amount and an empty code_f survive.
                cmd_del.CommandText = " delete from  factor_b_kharid2  where code_f_b=" _
                                              & Val(Form_factor_b_kharid_A.TextBox1.Text) _
                                              & " and(  mablag_k=0 or mablag_k is null or mablag_k=0 or mablag_k is null or code_f <> '' ) and salmali=@salmali  "
                cmd_del.Parameters.AddWithValue("@salmali", codesalmali)
                cmd_del.CommandType = CommandType.Text
                cmd_del.ExecuteNonQuery()

                Form_factor_b_kharid_A.DataGridView1.DataSource = Nothing

                Dim da_f1 As New SqlDataAdapter
                Dim ds_f1 As New DataSet
                da_f1.SelectCommand = New SqlCommand
                da_f1.SelectCommand.Connection = Form_voroda.con
                da_f1.SelectCommand.CommandText = "SELECT code FROM sal_mali  where  name=@name"
                da_f1.SelectCommand.Parameters.AddWithValue("@name", Trim(Form_factor_b_kharid_A.ComboBox1.Text))
                da_f1.Fill(ds_f1, "sal_mali")
                da_f1.SelectCommand.Parameters.Clear()
                da_f1.SelectCommand.CommandText = "SELECT * FROM  factor_kharid2 where code_f=@code_f and salmali=@salmali order by r "
                ' CurrentRow is the invoice the user picked.
                da_f1.SelectCommand.Parameters.AddWithValue("@code_f", Convert.ToString(Me.DataGridView2.CurrentRow.Cells(1).Value))
                da_f1.SelectCommand.Parameters.AddWithValue("@salmali", Convert.ToString(ds_f1.Tables("sal_mali").Rows(0).Item(0)))
                da_f1.SelectCommand.CommandType = CommandType.Text
                da_f1.Fill(ds_f1, "factor_kh221")
                da_f1.SelectCommand.Parameters.Clear()
                da_f1.SelectCommand.CommandText = "SELECT * FROM  factor_b_kharid2 where code_f_b=@code_f_b and salmali=@salmali"
                da_f1.SelectCommand.Parameters.AddWithValue("@code_f_b", Form_factor_b_kharid_A.TextBox1.Text)
                ' Remaining lines are read with the year from Form_main.TextBox5, the same value
                ' the inserts below store.
                da_f1.SelectCommand.Parameters.AddWithValue("@salmali", Trim(Form_main.TextBox5.Text))
                da_f1.SelectCommand.CommandType = CommandType.Text
                da_f1.Fill(ds_f1, "code_f_b")
                da_f1.SelectCommand.Parameters.Clear()
                da_f1.SelectCommand.CommandText = "SELECT  darsad,tachphiph FROM  factor_kharid1 where code_f=@code_f and salmali=@salmali"
                da_f1.SelectCommand.Parameters.AddWithValue("@code_f", Convert.ToString(Me.DataGridView2.CurrentRow.Cells(1).Value))
                da_f1.SelectCommand.Parameters.AddWithValue("@salmali", Convert.ToString(ds_f1.Tables("sal_mali").Rows(0).Item(0)))
                da_f1.SelectCommand.CommandType = CommandType.Text
                ' code_f1 supplies darsad in column 0, used for the header percentage and
                ' TextBox12.
                da_f1.Fill(ds_f1, "code_f1")
                ' Numbers continue after the highest line number that survived the delete:
                ' with 3 as the highest and 4 copied, r runs from 4 to 7.
                Dim max_r As Integer = CInt(Val(ds_f1.Tables("code_f_b").Compute("Max(r)", "").ToString))
                ' factor_kh221 comes from SELECT *, so the fields are taken by position: 1 code_f,
                ' 3 code_k, 4 code_a, 5 name_a, 7 mablag_v, 9 name_k, 10 vahad, 11 and 12 the two
                ' code columns. Reordering the table's columns would shift this mapping.
                For i As Integer = 0 To ds_f1.Tables("factor_kh221").Rows.Count - 1

                    Dim cmd As New SqlCommand
                    cmd.Connection = Form_voroda.con

                    cmd.CommandText = "insert into factor_b_kharid2  ( salmali,code_f_b,r,code_f,code_k,code_a,name_a,tadad,mablag_v,mablag_k,name_k,vahad,code_k_g,code_k_k )values( @salmali,@code_f_b,@r,@code_f,@code_k,@code_a,@name_a,@tadad,@mablag_v,@mablag_k,@name_k,@vahad,@code_k_g,@code_k_k )"
                    cmd.Parameters.AddWithValue("@salmali", Val(Form_main.TextBox5.Text))
                    If Trim(Form_factor_b_kharid_A.TextBox1.Text) = "" Then
                        ' A blank invoice number is stored as 0.
                        cmd.Parameters.AddWithValue("@code_f_b", 0)
                    Else
                        cmd.Parameters.AddWithValue("@code_f_b", Form_factor_b_kharid_A.TextBox1.Text)
                    End If
                    cmd.Parameters.AddWithValue("@r", max_r + i + 1)
                    cmd.Parameters.AddWithValue("@code_f", Val(ds_f1.Tables("factor_kh221").Rows(i).Item(1).ToString))
                    cmd.Parameters.AddWithValue("@code_k", Trim(ds_f1.Tables("factor_kh221").Rows(i).Item(3).ToString))
                    cmd.Parameters.AddWithValue("@name_k", Trim(ds_f1.Tables("factor_kh221").Rows(i).Item(9).ToString))
                    cmd.Parameters.AddWithValue("@code_a", Val(ds_f1.Tables("factor_kh221").Rows(i).Item(4).ToString))
                    cmd.Parameters.AddWithValue("@name_a", Trim(ds_f1.Tables("factor_kh221").Rows(i).Item(5).ToString))
                    cmd.Parameters.AddWithValue("@vahad", Trim(ds_f1.Tables("factor_kh221").Rows(i).Item(10).ToString))
                    ' Only mablag_v carries over; tadad and mablag_k start at 0 for the user to
                    ' fill in.
                    cmd.Parameters.AddWithValue("@tadad", 0)
                    cmd.Parameters.AddWithValue("@mablag_v", Trim(Val(ds_f1.Tables("factor_kh221").Rows(i).Item(7).ToString)))
                    cmd.Parameters.AddWithValue("@mablag_k", 0)
                    cmd.Parameters.AddWithValue("@code_k_g", Val(ds_f1.Tables("factor_kh221").Rows(i).Item(11).ToString))
                    cmd.Parameters.AddWithValue("@code_k_k", Val(ds_f1.Tables("factor_kh221").Rows(i).Item(12).ToString))
                    cmd.ExecuteNonQuery()
                Next
                ' The header percentage is overwritten only when TextBox12 is blank.
                If Trim(Form_factor_b_kharid_A.TextBox12.Text) = "" Then
                    Dim cmd_update As New SqlCommand
                    cmd_update.Connection = Form_voroda.con
                    cmd_update.CommandText = " update factor_b_kharid1 set darsad=@darsad where code_f_b='" & Val(Form_factor_b_kharid_A.TextBox1.Text) & "' and salmali=@salmali"
                    cmd_update.CommandType = CommandType.Text
                    ' If the chosen invoice is not found in factor_kharid1, Rows(0) throws and the
                    ' outer Catch shows the message.
                    cmd_update.Parameters.AddWithValue("@darsad", Val(ds_f1.Tables("code_f1").Rows(0).Item(0).ToString))
                    cmd_update.Parameters.AddWithValue("@salmali", codesalmali)
                    cmd_update.ExecuteNonQuery()
                End If

                ' Rewrites TextBox25 with the invoice number, or 0 when it is blank.
                If Trim(Form_factor_b_kharid_A.TextBox1.Text) <> "" Then
                    Dim j As String
                    j = Form_factor_b_kharid_A.TextBox1.Text
                    Form_factor_b_kharid_A.TextBox25.Clear()
                    Form_factor_b_kharid_A.TextBox25.Text = j
                Else
                    Form_factor_b_kharid_A.TextBox25.Text = 0
                End If
                ' TextBox12 takes the copied darsad when it is empty or zero.
                If Val(Form_factor_b_kharid_A.TextBox12.Text) = 0 Then Form_factor_b_kharid_A.TextBox12.Text = Trim(ds_f1.Tables("code_f1").Rows(0).Item(0).ToString)

                Try
                    ' Counts back from the end of DataGridView1 by the number of copied lines to
                    ' reach the first of them in column 6. With 10 rows and 4 copied this is row
                    ' 6. If the index is out of range, the empty Catch leaves the current cell
                    ' unchanged.
                    Form_factor_b_kharid_A.DataGridView1.CurrentCell = Form_factor_b_kharid_A.DataGridView1.Rows(Form_factor_b_kharid_A.DataGridView1.Rows.Count - ds_f1.Tables("factor_kh221").Rows.Count).Cells(6)
                Catch ex As Exception
                End Try

                ds_f1 = Nothing
                ' The picker closes only after every step above has run without an exception.
                Me.Close()
            End If
        Catch ex As Exception
            Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try
    End Sub

    Private Sub DataGridView2_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView2.CellDoubleClick
        close1()
    End Sub

    Private Sub DataGridView2_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView2.CellEnter
        ' Selecting the whole current row keeps the highlighted invoice visible as the user moves
        ' through cells.
        If DataGridView2.DisplayedRowCount(True) > 0 Then
            DataGridView2.CurrentRow.Selected = True
        End If
    End Sub

    Private Sub DataGridView2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView2.KeyDown
        If e.KeyCode = Keys.Enter Then
            close1()
        End If
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Me.Close()
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        close1()
    End Sub

    ''' <summary>
    ''' F12 pressed in either the navigator or the grid runs the same copy.
    ''' </summary>
    Private Sub BindingNavigator1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles BindingNavigator1.KeyUp, DataGridView2.KeyUp
        If e.KeyCode = Keys.F12 Then
            close1()
        End If
    End Sub
End Class
