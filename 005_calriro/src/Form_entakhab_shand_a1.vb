' Lists the document headers (sanad1) for one fiscal year and five selection codes, and lets the
' user either pick a document number or copy a document's lines into the document open in
' Form_sanad_ha1a. On Shown, the form reads the codes from set_data into two sets of fields. The
' plain set drives every query and may be reloaded. The set ending in "a" keeps the starting
' context, is written back to set_data on closing, and is the target of the line copy. With Option
' Compare Text, string = and <> ignore case, which affects the code_dy check in entakhab and the
' blank-text check in the paste handler.
Option Compare Text

Public Class Form_entakhab_shand_a1
    Dim s1, s2 As String


    ''' <summary>
    ''' Working selection: db_show and the source query of the paste handler bind these values as
    ''' parameters.
    ''' </summary>
    Public id_salmali As String
    Public code_a As String
    Public code_sh As String
    Public code_b As String
    Public code_da As String
    Public code_dy As String

    ''' <summary>
    ''' Starting selection captured in the Shown handler: used as the copy target and restored to
    ''' set_data in FormClosing.
    ''' </summary>
    Public id_salmalia As String
    Public code_aa As String
    Public code_sha As String
    Public code_ba As String
    Public code_daa As String
    Public code_dya As String



    ''' <summary>
    ''' Reloads the grid with code_s, date_s and sharh from sanad1 for the working selection, then
    ''' clears filters and sort keys so every fetched row is visible.
    ''' </summary>
    Private Sub db_show()
        Dim dts As New SqlClient.SqlDataAdapter
        Dim ds As New DataSet
        dts.SelectCommand = New SqlClient.SqlCommand
        dts.SelectCommand.Connection = ClsFunction.setcon()
        ' s1 and s2 are appended as raw text after the closing bracket of the WHERE clause; an
        ' unassigned String concatenates as empty text, leaving the query unchanged.
        dts.SelectCommand.CommandText = "SELECT code_s,date_s,sharh FROM sanad1  where  ( salmali=@salmali   and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy  ) " & s1 & s2
        ' If(x, "") turns a Nothing field into an empty string, so each parameter receives text
        ' rather than a null value.
        dts.SelectCommand.Parameters.AddWithValue("@salmali", If(id_salmali, ""))
        dts.SelectCommand.Parameters.AddWithValue("@code_a", If(code_a, ""))
        dts.SelectCommand.Parameters.AddWithValue("@code_sh", If(code_sh, ""))
        dts.SelectCommand.Parameters.AddWithValue("@code_b", If(code_b, ""))
        dts.SelectCommand.Parameters.AddWithValue("@code_da", If(code_da, ""))
        dts.SelectCommand.Parameters.AddWithValue("@code_dy", If(code_dy, ""))
        dts.SelectCommand.CommandType = CommandType.Text
        dts.Fill(ds, "hasab_moein")


        ' Clears any leftover filter text before rebinding. Twelve cells are written, so any index
        ' past the grid's column count throws, and the empty Catch skips the remaining
        ' assignments.
        DataGridView2.RootTable.FilterCondition = Nothing
        Try

            DataGridView2.FilterRow.Cells(0).Value = ""
            DataGridView2.FilterRow.Cells(1).Value = ""
            DataGridView2.FilterRow.Cells(2).Value = ""
            DataGridView2.FilterRow.Cells(3).Value = ""
            DataGridView2.FilterRow.Cells(4).Value = ""
            DataGridView2.FilterRow.Cells(5).Value = ""
            DataGridView2.FilterRow.Cells(6).Value = ""
            DataGridView2.FilterRow.Cells(7).Value = ""
            DataGridView2.FilterRow.Cells(8).Value = ""
            DataGridView2.FilterRow.Cells(9).Value = ""
            DataGridView2.FilterRow.Cells(10).Value = ""
            DataGridView2.FilterRow.Cells(11).Value = ""
        Catch ex As Exception
        End Try
        ' If detaching the old source throws, the method returns without binding the new rows.
        Try

            DataGridView2.DataSource = Nothing
        Catch ex As Exception
            Exit Sub
        End Try
        DataGridView2.DataSource = Nothing
        ' The view is sorted on code_s, and grid columns 0 to 2 are mapped to the three selected
        ' fields by position.
        Dim vv As New DataView(ds.Tables("hasab_moein"))
        vv.Sort = "code_s"
        DataGridView2.DataSource = vv
        DataGridView2.RootTable.Columns(0).DataMember = "code_s"
        DataGridView2.RootTable.Columns(1).DataMember = "date_s"
        DataGridView2.RootTable.Columns(2).DataMember = "sharh"


        ds = Nothing

        ' Focus and cursor placement are best effort; any failure is ignored, so the grid stays
        ' loaded.
        Try
            DataGridView2.Focus()
            DataGridView2.Row = -2
            DataGridView2.CurrentColumn = DataGridView2.RootTable.Columns(2)
        Catch ex As Exception
        End Try
        ' Runs after binding, so grid sort keys do not override the view's code_s order.
        DataGridView2.RootTable.SortKeys.Clear()
        DataGridView2.RootTable.FilterCondition = Nothing
        Try

            DataGridView2.FilterRow.Cells(0).Value = ""
            DataGridView2.FilterRow.Cells(1).Value = ""
            DataGridView2.FilterRow.Cells(2).Value = ""
            DataGridView2.FilterRow.Cells(3).Value = ""
            DataGridView2.FilterRow.Cells(4).Value = ""
            DataGridView2.FilterRow.Cells(5).Value = ""
            DataGridView2.FilterRow.Cells(6).Value = ""
            DataGridView2.FilterRow.Cells(7).Value = ""
            DataGridView2.FilterRow.Cells(8).Value = ""
            DataGridView2.FilterRow.Cells(9).Value = ""
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Writes the starting selection back to set_data, so later forms see the context as it was
    ''' when this form opened. CInt throws if id_salmalia holds non-numeric text.
    ''' </summary>
    Private Sub Form_entakhab_shand_a_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        set_data.code_a = code_aa
        set_data.code_sh = code_sha
        set_data.code_b = code_ba
        set_data.code_da = code_daa
        set_data.code_dy = code_dya
        set_data.id_salmali = CInt(id_salmalia)
    End Sub

    Private Sub Form_entakhab_shand_a_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.F12 Then
            entakhab()
        End If
    End Sub


    Private Sub Form_entakhab_shand_a_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LDeh.Visible = False
        Lsal.Visible = False
        TDeh.Visible = False
        Tsal.Visible = False
    End Sub

    ''' <summary>
    ''' Both field sets must be filled from set_data before db_show runs, because db_show reads the
    ''' working set.
    ''' </summary>
    Private Sub e_p_moein_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        code_a = set_data.code_a
        code_sh = set_data.code_sh
        code_b = set_data.code_b
        code_da = set_data.code_da
        code_dy = set_data.code_dy
        id_salmali = set_data.id_salmali
        code_aa = set_data.code_a
        code_sha = set_data.code_sh
        code_ba = set_data.code_b
        code_daa = set_data.code_da
        code_dya = set_data.code_dy
        id_salmalia = set_data.id_salmali
        TDeh.Text = name_dy
        Tsal.Text = set_data.salmali
        db_show()
        Dim style As New DataGridViewCellStyle
        style.Alignment = System.Windows.Forms.DataGridViewContentAlignment.BottomRight
        Dim alternatingCellStyle As New DataGridViewCellStyle
        alternatingCellStyle.BackColor = Color.WhiteSmoke
        Dim dataGridViewCellStyle4 As DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        dataGridViewCellStyle4.Format = "c"
        dataGridViewCellStyle4.Alignment = DataGridViewContentAlignment.MiddleRight
        Me.ActiveControl = DataGridView2
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Confirms the highlighted document. The whole body sits in a Try with an empty Catch, so a
    ''' missing current row or a Nothing code_dy leaves the form open without any message.
    ''' </summary>
    Private Sub entakhab()
        Try
            ' Compared after trimming and ignoring case, so "D01" and "d01 " count as equal. A
            ' mismatch blocks the selection.
            If code_dy.Trim <> code_dya.Trim Then
                Pmsgbox.ShowMessage(1, "دهیاری فوق با دهیاری انتخابی برابر نمی باشد", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If
            If Form_sanad_ha1a.Visible = True Then
                ' Val keeps only the leading number, so a cell holding "00125" puts "125" into
                ' TextBox1.
                Form_sanad_ha1a.TextBox1.Text = Val(DataGridView2.CurrentRow.Cells(0).Value.ToString)
            End If
            Me.Close()
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' A cell double-click, a grid double-click, Enter in the grid, the toolbar button and F12 on
    ''' the form all end in entakhab.
    ''' </summary>
    Private Sub DataGridView2_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView2.CellDoubleClick
        Call entakhab()
    End Sub

    Private Sub DataGridView2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            Call entakhab()
        End If
        If e.KeyCode = Keys.Right Then
            Try
            Catch ex As Exception
            End Try

        End If
    End Sub

    ''' <summary>
    ''' F1 opens Form_Tarif_Deh as a dialog. It then pushes this form's working codes into set_data
    ''' and reloads the grid.
    ''' </summary>
    Private Sub TDeh_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TDeh.KeyDown
        If e.KeyCode = Keys.F1 Then
            Form_Tarif_Deh.ShowDialog()
            set_data.code_a = code_a
            set_data.code_sh = code_sh
            set_data.code_b = code_b
            set_data.code_da = code_da
            set_data.code_dy = code_dy
            db_show()
        End If
        ' Enter or Down moves to Tsal, and Up in Tsal moves back, giving a two-field keyboard
        ' loop.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            Tsal.Focus()
        End If
    End Sub

    Private Sub Tsal_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Tsal.KeyDown
        ' F1 calls set_data.LodeSalmali and reloads. Any exception from either call is discarded.
        If e.KeyCode = Keys.F1 Then
            Try
                set_data.LodeSalmali()
                db_show()
            Catch ex As Exception

            End Try

        End If
        If e.KeyCode = Keys.Up Then
            TDeh.Focus()
        End If
    End Sub



    ''' <summary>
    ''' Copies every line (sanad2) of the highlighted document into the document number shown in
    ''' Form_sanad_ha1a.TextBox1. Lines are read under the working selection and written under the
    ''' starting selection, after that document's existing lines.
    ''' </summary>
    Private Sub PasteToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasteToolStripButton.Click
        Try
            ' Commits any pending edit in the target grid before its state is checked.
            Form_sanad_ha1a.DataGridView1.EndEdit()
        Catch ex As Exception
        End Try

        ' A checked CheckBox2 on the target form stops the copy with a message naming the document
        ' number.
        If Form_sanad_ha1a.CheckBox2.Checked Then
            Pmsgbox.ShowMessage(1, "سند شماره " & Form_sanad_ha1a.TextBox1.Text & " ثبت شده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        If DataGridView2.Row < 0 Then
            Pmsgbox.ShowMessage(1, "لطفا ردیف مورد نظر را انتخاب کنید ", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        ' With an empty target grid or a blank document number, the method exits without any
        ' message.
        If Form_sanad_ha1a.DataGridView1.Rows.Count < 1 Or Trim(Form_sanad_ha1a.TextBox1.Text) = "" Then
            Exit Sub
        End If

        Dim dts As New DataTable
        Dim command As SqlClient.SqlCommand
        Dim da As New SqlClient.SqlDataAdapter
        da.SelectCommand = New SqlClient.SqlCommand
        da.SelectCommand.Connection = ClsFunction.setcon()
        ' Source lines come back ordered by r, so the copies keep their original order.
        da.SelectCommand.CommandText = "SELECT *  FROM  sanad2 where code_s=@code_s and salmali=@salmali and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy  order by r"
        da.SelectCommand.Parameters.AddWithValue("@code_s", CStr(Val(DataGridView2.CurrentRow.Cells(0).Value.ToString)))
        da.SelectCommand.Parameters.AddWithValue("@salmali", If(id_salmali, ""))
        da.SelectCommand.Parameters.AddWithValue("@code_a", If(code_a, ""))
        da.SelectCommand.Parameters.AddWithValue("@code_sh", If(code_sh, ""))
        da.SelectCommand.Parameters.AddWithValue("@code_b", If(code_b, ""))
        da.SelectCommand.Parameters.AddWithValue("@code_da", If(code_da, ""))
        da.SelectCommand.Parameters.AddWithValue("@code_dy", If(code_dy, ""))
        da.SelectCommand.CommandType = CommandType.Text
        da.Fill(dts)
        command = New SqlClient.SqlCommand
        command.Connection = ClsFunction.setcon()
        ' Finds the highest line number already in the target document. With no matching rows the
        ' scalar is DBNull, Convert.ToString gives "", and Val gives 0.
        command.CommandText = "SELECT max (r) FROM  sanad2 where code_s=@code_s and salmali=@salmali and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy "
        command.Parameters.AddWithValue("@code_s", CStr(Val(Form_sanad_ha1a.TextBox1.Text)))
        command.Parameters.AddWithValue("@salmali", If(id_salmalia, ""))
        command.Parameters.AddWithValue("@code_a", If(code_aa, ""))
        command.Parameters.AddWithValue("@code_sh", If(code_sha, ""))
        command.Parameters.AddWithValue("@code_b", If(code_ba, ""))
        command.Parameters.AddWithValue("@code_da", If(code_daa, ""))
        command.Parameters.AddWithValue("@code_dy", If(code_dya, ""))
        Dim max_sh As Integer = Val(Trim(Convert.ToString(command.ExecuteScalar())))
        ' The copy runs only if the source has lines and the target already has a line with r
        ' above 0. Otherwise nothing is written and the form stays open.
        If dts.Rows.Count > 0 And max_sh > 0 Then
            ' A separate connection carries the transaction, and each insert command is attached
            ' to it.
            Dim con As SqlClient.SqlConnection = ClsFunction.setcon()
            Dim tran As SqlClient.SqlTransaction = con.BeginTransaction()
            Try
            For i = 0 To dts.Rows.Count - 1
                command = New SqlClient.SqlCommand
                command.Connection = con
                command.Transaction = tran
                command.CommandText = "insert into sanad2(salmali,code_s,r,code_h,code_g,code_k,code_m,code_t,code_mh,sharh_articl,mab_bad,mab_bas,code_h_m,shomare,code_a,code_sh,code_b,code_da,code_dy,sh_fish,code_t2,code_goroh,code_zirgoroh)values(@salmali,@code_s,@r,@code_h,@code_g,@code_k,@code_m,@code_t,@code_mh,@sharh_articl,@mab_bad,@mab_bas,@code_h_m,@shomare,@code_a,@code_sh,@code_b,@code_da,@code_dy,@sh_fish,@code_t2,@code_goroh,@code_zirgoroh)"
                command.Parameters.AddWithValue("@salmali", id_salmalia)
                command.Parameters.AddWithValue("@code_s", Val(Form_sanad_ha1a.TextBox1.Text))
                ' Numbering continues after the target's maximum. For example, with max 4 and
                ' three source lines, the copies get r = 5, 6 and 7.
                command.Parameters.AddWithValue("@r", (max_sh + i + 1))
                ' Items 3 to 12 are read by position in the SELECT * result, so they depend on the
                ' column order of sanad2. The last three columns are read by name.
                command.Parameters.AddWithValue("@code_h", Trim(dts.Rows(i).Item(3).ToString))
                command.Parameters.AddWithValue("@code_g", Val(dts.Rows(i).Item(4).ToString))
                command.Parameters.AddWithValue("@code_k", Val(dts.Rows(i).Item(5).ToString))
                command.Parameters.AddWithValue("@code_m", Val(dts.Rows(i).Item(6).ToString))
                command.Parameters.AddWithValue("@code_t", Val(dts.Rows(i).Item(7).ToString))
                command.Parameters.AddWithValue("@code_mh", Val(dts.Rows(i).Item(8).ToString))

                command.Parameters.AddWithValue("@sharh_articl", Trim(dts.Rows(i).Item(9).ToString))
                ' CDec throws on empty or non-numeric amount text. The Catch below then rolls back
                ' every line already inserted.
                command.Parameters.AddWithValue("@mab_bad", CDec(dts.Rows(i).Item(10).ToString))
                command.Parameters.AddWithValue("@mab_bas", CDec(dts.Rows(i).Item(11).ToString))
                command.Parameters.AddWithValue("@code_h_m", Trim(dts.Rows(i).Item(12).ToString))
                ' shomare and sh_fish are reset to 0 on every copied line instead of being taken
                ' from the source.
                command.Parameters.AddWithValue("@shomare", 0)
                command.Parameters.AddWithValue("@code_a", code_aa)
                command.Parameters.AddWithValue("@code_sh", code_sha)
                command.Parameters.AddWithValue("@code_b", code_ba)
                command.Parameters.AddWithValue("@code_da", code_daa)
                command.Parameters.AddWithValue("@code_dy", code_dya)
                command.Parameters.AddWithValue("@sh_fish", 0)
                command.Parameters.AddWithValue("@code_t2", Val(dts.Rows(i).Item("code_t2").ToString))
                command.Parameters.AddWithValue("@code_goroh", Val(dts.Rows(i).Item("code_goroh").ToString))
                command.Parameters.AddWithValue("@code_zirgoroh", Val(dts.Rows(i).Item("code_zirgoroh").ToString))
                ' Each line is inserted by its own command inside one transaction, so an
                ' exception part-way through rolls back the lines already inserted.
                command.ExecuteNonQuery()
            Next
                ' Commits only after every line has been inserted.
                tran.Commit()
            Catch ex As Exception
                ' The rollback has its own Try, so a failed rollback does not replace the original
                ' error shown to the user.
                Try
                    tran.Rollback()
                Catch ex2 As Exception
                End Try
                Pmsgbox.ShowMessage(1, ex.Message, "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End Try
            ' Runs only after a successful commit: it reloads the target form, calls its sabt1,
            ' and closes this form.
            Form_sanad_ha1a.db_show()
            Form_sanad_ha1a.sabt1()
            Me.Close()
        End If


    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Call entakhab()
    End Sub


    Private Sub DataGridView2_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridView2.DoubleClick
        Call entakhab()
    End Sub

    Private Sub DataGridView2_KeyDown1(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView2.KeyDown
        If e.KeyCode = Keys.Enter Then
            Call entakhab()
        End If
    End Sub
End Class
