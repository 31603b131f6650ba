' Shows a pick list of document codes with their date, code_mf and name_f for the current salmali
' and the code_a held in Form_Gabz_Anbar_riyali1.TextBox7, and hands the chosen code back to that
' form. ComboBox1 chooses which table or subset the list is read from. ComboBox2 and TextBox1
' build a filter fragment, kept in the field s, that db_show splices into its WHERE clause, and
' every change to these boxes reloads the grid. Choosing a row runs entakhab, which copies the
' code's g_anbar_m rows into g_anbar1 and g_anbar2 inside one transaction when g_anbar has nothing
' for it, then closes.
Imports Fensaro.modPublic
Imports Fensaro.publicClass
Imports mivirel.modPublic
Public Class Form_entakhab_gabz_magdari1
    ''' <summary>
    ''' Filter fragment that db_show puts straight after WHERE, so it must be either empty or a
    ''' complete condition followed by "and".
    ''' </summary>
    Dim s As String
    Dim search_text As String = ""

    Private Sub Form_entakhab_gabz_magdari_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()

        End If
        If e.KeyCode = Keys.F12 Then
            entakhab()

        End If

    End Sub

    ''' <summary>
    ''' Rebuilds the adapter and dataset on each call, so no earlier rows or filter carry over into
    ''' the grid.
    ''' </summary>
    Private Sub db_show()
        Dim myDA As New SqlClient.SqlDataAdapter
        Dim myDS As New DataSet
        myDA.SelectCommand = New SqlClient.SqlCommand
        myDA.SelectCommand.Connection = Form_voroda.con

        ' The combo text must equal one of the first three items; otherwise no command text is set
        ' before Fill runs.
        Select Case Trim(ComboBox1.Text)
            ' First mode lists g_anbar_m codes that have no g_anbar row for the same salmali and
            ' code_a, which are the codes entakhab would still copy.
            Case Trim(ComboBox1.Items.Item(0))
                myDA.SelectCommand.CommandText = " SELECT  DISTINCT  code_g,date,code_mf,name_f   FROM  g_anbar_m   where " & _
            s & _
            "  salmali=@salmali and code_a=@code_a" & _
            "  and   code_g not in ( SELECT  code_g   FROM  g_anbar   where   salmali=@salmali" & _
            " and code_a=@code_a" & _
            " ) order by code_g"

            ' Second mode lists codes already in g_anbar. The third lists every g_anbar_m code,
            ' whether or not g_anbar has it.
            Case Trim(ComboBox1.Items.Item(1))
                myDA.SelectCommand.CommandText = " SELECT  DISTINCT  code_g,date,code_mf,name_f   FROM  g_anbar   where " & _
            s & _
            "  salmali=@salmali and code_a=@code_a" & _
            " order by code_g"

            Case Trim(ComboBox1.Items.Item(2))
                myDA.SelectCommand.CommandText = " SELECT  DISTINCT  code_g,date,code_mf,name_f   FROM  g_anbar_m   where " & _
            s & _
            "  salmali=@salmali and code_a=@code_a" & _
            " order by code_g"

        End Select
        ' All three parameters are bound on every call, whatever the mode. A Nothing codesalmali
        ' is sent as an empty string rather than a null.
        myDA.SelectCommand.Parameters.AddWithValue("@salmali", If(Fensaro.modPublic.codesalmali, ""))
        myDA.SelectCommand.Parameters.AddWithValue("@code_a", Form_Gabz_Anbar_riyali1.TextBox7.Text)
        myDA.SelectCommand.Parameters.AddWithValue("@search", search_text)
        myDA.SelectCommand.CommandType = CommandType.Text
        myDA.Fill(myDS, "hasab_moein")
        ' With auto-generation off, the grid keeps its designer columns and needs at least four of
        ' them. They are bound by position to the four selected fields.
        DataGridView1.AutoGenerateColumns = False
        DataGridView1.DataSource = Nothing
        DataGridView1.DataSource = myDS.Tables.Item("hasab_moein")

        DataGridView1.Columns(0).DataPropertyName = "code_g"
        DataGridView1.Columns(1).DataPropertyName = "date"
        DataGridView1.Columns(2).DataPropertyName = "code_mf"
        DataGridView1.Columns(3).DataPropertyName = "name_f"

        myDS = Nothing
    End Sub

    Private Sub Form_entakhab_gabz_magdari_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Setting the combo texts below can raise their TextChanged handlers and reload the grid
        ' already. The explicit db_show still ensures one load with an empty filter even if
        ' neither text changed.
        s = ""
        ComboBox1.Text = Trim(ComboBox1.Items.Item(0))
        ComboBox2.Text = Trim(ComboBox2.Items.Item(0))
        TextBox1.Clear()
        Call db_show()

        Dim DataGridViewCellStyle1 As DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As DataGridViewCellStyle


        DataGridViewCellStyle1 = New DataGridViewCellStyle
        DataGridViewCellStyle1.Alignment = DataGridViewContentAlignment.BottomRight
        DataGridViewCellStyle2 = New DataGridViewCellStyle
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.DataGridView1.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle2

        DataGridViewCellStyle3 = New DataGridViewCellStyle
        DataGridViewCellStyle3.Format = "c"
        DataGridViewCellStyle3.Alignment = DataGridViewContentAlignment.MiddleRight

        Me.ActiveControl = DataGridView1
        ' The first row is selected only when some row is displayed, so an empty result never
        ' indexes Rows(0).
        If DataGridView1.DisplayedRowCount(True) > 0 Then
            DataGridView1.CurrentCell = DataGridView1.Rows(0).Cells(0)
            DataGridView1.Rows.Item(0).Selected = True
        End If
    End Sub

    Private Sub ComboBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.TextChanged
        TextBox1.Clear()
        Call db_show()
    End Sub
    ''' <summary>
    ''' Clearing the text resets s and reloads the grid through TextBox1_TextChanged, but only if
    ''' the text was not already empty.
    ''' </summary>
    Private Sub ComboBox2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox2.TextChanged
        TextBox1.Clear()
    End Sub
    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        If Trim(TextBox1.Text) = "" Then
            s = ""
        Else
            ' Numeric fields get Val of the text concatenated into the SQL, so only a number
            ' reaches the query. For example, "12a" gives code_g like '%12%' and "abc" gives
            ' '%0%'. Text fields go through @search instead.
            Select Case Trim(ComboBox2.Text)
                Case Trim(ComboBox2.Items.Item(0))
                    s = " code_g like '%" & Val(TextBox1.Text) & "%'  and "
                Case Trim(ComboBox2.Items.Item(1))
                    search_text = Trim(TextBox1.Text)
                    s = " date like '%' + @search + '%' and "
                Case Trim(ComboBox2.Items.Item(2))
                    s = " code_mf like '%" & Val(TextBox1.Text) & "%' and "
                Case Trim(ComboBox2.Items.Item(3))
                    search_text = Trim(TextBox1.Text)
                    s = " name_f like '%' + @search + '%' and "
            End Select
        End If
        Call db_show()
    End Sub

    ''' <summary>
    ''' Returns the current row's code to Form_Gabz_Anbar_riyali1.TextBox1 and closes the dialog.
    ''' Before that, it copies the document from g_anbar_m if g_anbar has no rows for it.
    ''' </summary>
    Private Sub entakhab()

        ' Any failure, including an empty grid with no current row, ends here. The dialog stays
        ' open and shows the error, and rows inserted before the failure are rolled back.
        Dim tx As SqlClient.SqlTransaction = Nothing
        Try
            Dim dttb As New DataTable
            ' Any g_anbar row for this code, salmali and code_a means nothing is copied, and the
            ' code is simply returned.
            dttb = objDbfunctions.FunQry(" select * from  g_anbar where code_g=" & Val(DataGridView1.CurrentRow.Cells(0).Value.ToString) & " and   salmali='" & Replace(codesalmali, "'", "''") & "' and code_a='" & Replace(Form_Gabz_Anbar_riyali1.TextBox7.Text, "'", "''") & "'", ClsFunction.DataType.DataTable)
            If dttb.Rows.Count < 1 Then


                ' Columns are read by position: 0 date, 1 code_mf, 2 sharh, 3 r, 4 tadad, and 5 to
                ' 7 the code_k fields. Ordering by r makes row 0 the lowest-r line, and its date,
                ' code_mf and sharh become the header's.
                dttb = objDbfunctions.FunQry(" select date,code_mf,sharh,r,tadad,code_k,code_g_k,code_m_k from  g_anbar_m where code_g=" & Val(DataGridView1.CurrentRow.Cells(0).Value.ToString) & " and   salmali='" & Replace(codesalmali, "'", "''") & "' and code_a='" & Replace(Form_Gabz_Anbar_riyali1.TextBox7.Text, "'", "''") & "' order by r", ClsFunction.DataType.DataTable)
                ' When g_anbar_m also has no rows, nothing is written and the code is still
                ' returned.
                If dttb.Rows.Count > 0 Then
                    ' The header and its lines share one transaction, so a failing line insert
                    ' leaves no header behind.
                    tx = Form_voroda.con.BeginTransaction()
                    Dim cmd As New SqlClient.SqlCommand
                    cmd.Connection = Form_voroda.con
                    cmd.Transaction = tx
                    cmd.CommandText = "insert into g_anbar1(salmali,code_g,code_a,date,takhiph,falag,sum_k,code_kf,code_mf,sharh)values(@salmali,@code_g,@code_a,@date,@takhiph,@falag,@sum_k,@code_kf,@code_mf,@sharh)"
                    ' The inserts take salmali from Form_main.TextBox5, while the lookups above
                    ' use codesalmali.
                    cmd.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                    cmd.Parameters.AddWithValue("@code_g", Val(DataGridView1.CurrentRow.Cells(0).Value.ToString))
                    cmd.Parameters.AddWithValue("@code_a", Val(Form_Gabz_Anbar_riyali1.TextBox7.Text))
                    cmd.Parameters.AddWithValue("@date", Trim(dttb.Rows.Item(0).Item(0).ToString))
                    cmd.Parameters.AddWithValue("@takhiph", 0)
                    cmd.Parameters.AddWithValue("@falag", 0)
                    cmd.Parameters.AddWithValue("@sum_k", 0)
                    cmd.Parameters.AddWithValue("@code_kf", 101)
                    cmd.Parameters.AddWithValue("@code_mf", Val(dttb.Rows.Item(0).Item(1).ToString))
                    cmd.Parameters.AddWithValue("@sharh", Trim(dttb.Rows.Item(0).Item(2).ToString))

                    cmd.ExecuteNonQuery()
                    ' Writes one g_anbar2 row for each g_anbar_m row, copying r, tadad and the
                    ' code_k fields and setting mab_v and takhphiph to zero.
                    For i As Integer = 0 To dttb.Rows.Count - 1

                        Dim cmd1 As New SqlClient.SqlCommand
                        cmd1.Connection = Form_voroda.con
                        cmd1.Transaction = tx
                        cmd1.CommandText = "insert into g_anbar2(salmali,code_g,code_a,r,tadad,mab_v,takhphiph,code_k,code_g_k,code_m_k)values(@salmali,@code_g,@code_a,@r,@tadad,@mab_v,@takhphiph,@code_k,@code_g_k,@code_m_k)"
                        cmd1.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                        cmd1.Parameters.AddWithValue("@code_g", Val(DataGridView1.CurrentRow.Cells(0).Value.ToString))
                        cmd1.Parameters.AddWithValue("@code_a", Val(Form_Gabz_Anbar_riyali1.TextBox7.Text))
                        cmd1.Parameters.AddWithValue("@r", Val(dttb.Rows.Item(i).Item(3).ToString))
                        cmd1.Parameters.AddWithValue("@tadad", Val(dttb.Rows.Item(i).Item(4).ToString))
                        cmd1.Parameters.AddWithValue("@mab_v", 0)
                        cmd1.Parameters.AddWithValue("@takhphiph", 0)
                        cmd1.Parameters.AddWithValue("@code_k", Val(dttb.Rows.Item(i).Item(5).ToString))
                        cmd1.Parameters.AddWithValue("@code_g_k", Val(dttb.Rows.Item(i).Item(6).ToString))
                        cmd1.Parameters.AddWithValue("@code_m_k", Val(dttb.Rows.Item(i).Item(7).ToString))


                        cmd1.ExecuteNonQuery()
                    Next i
                    tx.Commit()
                    ' Clearing tx after the commit stops the Catch from rolling back a committed
                    ' transaction if a later step throws.
                    tx = Nothing


                End If


            End If

            ' Val turns the cell into a number, so leading zeros are dropped: "0042" is returned
            ' as "42".
            Form_Gabz_Anbar_riyali1.TextBox1.Text = Val(DataGridView1.CurrentRow.Cells(0).Value.ToString)

            Me.Close()
        Catch ex As Exception
            If tx IsNot Nothing Then
                ' A failed rollback is swallowed so that the original error is the one shown.
                Try
                    tx.Rollback()
                Catch
                End Try
            End If
            Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try

    End Sub

    Private Sub DataGridView1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridView1.DoubleClick
        entakhab()

    End Sub

    Private Sub DataGridView1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyDown
        If e.KeyCode = Keys.Enter Then
            entakhab()

        End If

    End Sub

    Private Sub ToolStripButton10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton10.Click
        entakhab()

    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Me.Close()
    End Sub

End Class
