' Lets the user pick one record from sh_amval, or from sh_amval_vahedha, and copies it into
' whichever of two caller forms is visible. Each of the four filter boxes builds a LIKE fragment
' in s1–s4 and then calls db_show. db_show combines those fragments with a condition taken from
' the caller, the public shartamval string and a fiscal-year clause, runs one query and rebinds
' the grid. Entering a filter box clears the other three, so normally only one fragment is active.
' Enter or double-click on the grid runs entakhab, which writes the current row back to the caller
' and closes this form.
Imports Fensaro

Public Class Form_entakhab_amval1
    ''' <summary>
    ''' Extra SQL condition added only to the sh_amval query, so it must begin with " and ". The
    ''' sh_amval_vahedha query used for Form_forosh_amval ignores it.
    ''' </summary>
    Public shartamval As String = ""
    Private s1 As String
    Private s2 As String
    Private s3 As String
    Private s4 As String
    Private s5 As String
    ''' <summary>
    ''' Shared by TextBox1, TextBox2 and TextBox4. Any key other than a digit or Backspace is
    ''' blanked out. TextBox3 is not wired here, so it accepts free text.
    ''' </summary>
    Private Sub TextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress, TextBox2.KeyPress, TextBox4.KeyPress
        If Not IsNumeric(e.KeyChar) And Not e.KeyChar = vbBack Then
            e.KeyChar = ""
        End If
    End Sub
    Private Sub db_show()
        Dim tic As New DataTable
        Dim sart As String = ""
        ' The warehouse form's current row must exist. Once its cell 14 holds a positive number,
        ' results are narrowed to the same code_g_k/code_m_k. For example, cells "12" and "3" give
        ' " and code_g_k='12' and code_m_k='3'". entakhab fills those same two cells.
        If Form_Havale_Anbar_riyali_amval.Visible = True Then
            If Val(Form_Havale_Anbar_riyali_amval.DataGridView1.CurrentRow.Cells(14).Value.ToString) > 0 Then
                sart = " and code_g_k='" & Val(Form_Havale_Anbar_riyali_amval.DataGridView1.CurrentRow.Cells(14).Value.ToString) & "' and  code_m_k='" & Val(Form_Havale_Anbar_riyali_amval.DataGridView1.CurrentRow.Cells(15).Value.ToString) & "'"
            End If
        End If
        Dim sars_mali As String = ""
        ' With NoeMali 3, salmali is limited to years whose code_dy equals Classfrm.code_dy. The
        ' same clause is also put inside every forosh_amval subquery.
        If set_narmafzar.NoeMali = 3 Then : sars_mali = "  and  salmali in(select code from  sal_mali where  code_dy='" + Classfrm.code_dy + "')   " : End If

        sart = sart + shartamval + sars_mali
        ' Lists records of the code_a in the warehouse form's TextBox7 (Val turns non-numeric text
        ' into 0). Any sh_amval already present in havale_a for that code_a, or in forosh_amval,
        ' is excluded. This query runs even when only the sales form is visible; its result is
        ' then replaced.
        tic = objDbfunctions.FunQry(" select sh_amval,code_k,name2,code_g,code_g_k,code_m_k,mab_v,vahad from sh_amval where   code_a=" & Val(Form_Havale_Anbar_riyali_amval.TextBox7.Text) & s1 & s2 & s3 & s4 & sart & " and sh_amval not in (select sh_amval from havale_a where  code_a=" & Val(Form_Havale_Anbar_riyali_amval.TextBox7.Text) & " and sh_amval<>'0' ) and sh_amval not in (select sh_amval from forosh_amval where  sh_amval<>'0' " + sars_mali + " ) order by sh_amval", ClsFunction.DataType.DataTable)
        ' When the sales form is visible, the grid is rebuilt from sh_amval_vahedha instead. If
        ' both forms are visible, this second result is the one shown.
        If Form_forosh_amval.Visible = True Then
            Dim tic9 As New DataTable
            ' If any sabt_asnad row has VabasteShAmval='1', exclusion works per unit: a row is
            ' hidden only when forosh_amval holds the same sh_amval, code_g_k and code_m_k.
            ' Otherwise, any sold sh_amval hides all of its rows. sars_mali is added again after
            ' soosh, so under NoeMali 3 the unit rows themselves must also match the year.
            tic9 = objDbfunctions.FunQry("SELECT VabasteShAmval FROM   sabt_asnad  where VabasteShAmval='1' ", ClsFunction.DataType.DataTable)
            Dim soosh As String = ""
            If tic9.Rows.Count > 0 Then : soosh = " and  code_m_k not in ( select  code_m_k from forosh_amval where sh_amval_vahedha.code_m_k=code_m_k and  sh_amval_vahedha.code_g_k=code_g_k and sh_amval_vahedha.sh_amval=sh_amval  " + sars_mali + " )  " : Else : soosh = "   and   sh_amval not in (select sh_amval from forosh_amval where  sh_amval<>'0'   " + sars_mali + " ) "
            End If
            tic = objDbfunctions.FunQry(" select sh_amval,code_k,name2,code_g,code_g_k,code_m_k,mab_v,vahad from sh_amval_vahedha where sh_amval<>'0' " & s1 & s2 & s3 & s4 & soosh + sars_mali + "  order by sh_amval", ClsFunction.DataType.DataTable)
        End If
        ' The old source is cleared and auto-generation turned off so the form's eight predefined
        ' columns are kept. Each column is then bound by index. This order (0 sh_amval … 7 vahad)
        ' is what entakhab reads, so both must change together.
        DataGridView1.DataSource = Nothing
        DataGridView1.AutoGenerateColumns = False
        DataGridView1.DataSource = tic
        DataGridView1.Columns(0).DataPropertyName = "sh_amval"
        DataGridView1.Columns(1).DataPropertyName = "code_k"
        DataGridView1.Columns(2).DataPropertyName = "name2"
        DataGridView1.Columns(3).DataPropertyName = "code_g"
        DataGridView1.Columns(4).DataPropertyName = "code_g_k"
        DataGridView1.Columns(5).DataPropertyName = "code_m_k"
        DataGridView1.Columns(6).DataPropertyName = "mab_v"
        DataGridView1.Columns(7).DataPropertyName = "vahad"
        ' Puts the cursor on the first row. With an empty result the index fails and the exception
        ' is swallowed.
        Try
            DataGridView1.CurrentCell = DataGridView1.Rows(0).Cells(0)
        Catch ex As Exception
        End Try
    End Sub
    Private Sub Form_entakhab_amval_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Runs on every showing, so each opening starts with empty filters and the full list.
    ''' </summary>
    Private Sub Form_entakhab_amval_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Dim dataGridViewCellStyle_c As New DataGridViewCellStyle()
        dataGridViewCellStyle_c.Alignment = DataGridViewContentAlignment.BottomRight
        Dim dataGridViewCellStyle_a As New DataGridViewCellStyle()
        dataGridViewCellStyle_a.BackColor = Color.WhiteSmoke
        DataGridView1.AlternatingRowsDefaultCellStyle = dataGridViewCellStyle_a
        Dim dataGridViewCellStyle10 As New DataGridViewCellStyle()
        dataGridViewCellStyle10.Format = "c"
        dataGridViewCellStyle10.Alignment = DataGridViewContentAlignment.MiddleRight
        ' Clearing a non-empty box fires its TextChanged and a query. The explicit reset and
        ' db_show below still guarantee one load when all boxes were already empty.
        TextBox1.Clear()
        TextBox2.Clear()
        TextBox3.Clear()
        TextBox4.Clear()
        s1 = "" : s2 = "" : s3 = "" : s4 = ""
        db_show()
        Me.ActiveControl = DataGridView1
    End Sub

    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        ' Val keeps only the leading number: "12a" searches '%12%', and "007" becomes 7. Because
        ' LIKE matches substrings, 12 also finds 112 or 1203.
        If TextBox1.Text <> "" Then
            s1 = " and sh_amval like '%" & Val(TextBox1.Text) & "%'   "
        Else
            s1 = ""
        End If
        db_show()
    End Sub
    Private Sub TextBox2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox2.TextChanged
        If TextBox2.Text <> "" Then
            s2 = " and code_k like '%" & Val(TextBox2.Text) & "%'   "
        Else
            s2 = ""
        End If
        db_show()
    End Sub
    Private Sub TextBox3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox3.TextChanged
        If TextBox3.Text <> "" Then
            ' Free text is trimmed and its single quotes are doubled before it goes into the LIKE
            ' pattern.
            s3 = " and name2 like '%" & Replace(Trim(TextBox3.Text), "'", "''") & "%'   "
        Else
            s3 = ""
        End If
        db_show()
    End Sub
    Private Sub TextBox4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox4.TextChanged
        If TextBox4.Text <> "" Then
            s4 = " and code_g like '%" & Val(TextBox4.Text) & "%'   "
        Else
            s4 = ""
        End If
        db_show()
    End Sub
    ''' <summary>
    ''' Clearing the other boxes fires their TextChanged handlers. Those reset their fragments and
    ''' requery, so the grid reflects only the box being edited.
    ''' </summary>
    Private Sub TextBox1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.Enter
        TextBox2.Clear() : TextBox3.Clear() : TextBox4.Clear()
    End Sub
    Private Sub TextBox2_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox2.Enter
        TextBox1.Clear() : TextBox3.Clear() : TextBox4.Clear()
    End Sub
    Private Sub TextBox3_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox3.Enter
        TextBox2.Clear() : TextBox1.Clear() : TextBox4.Clear()
    End Sub
    Private Sub TextBox4_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox4.Enter
        TextBox2.Clear() : TextBox3.Clear() : TextBox1.Clear()
    End Sub
    ''' <summary>
    ''' Highlights the whole current row. The failure when no row exists is ignored.
    ''' </summary>
    Private Sub DataGridView1_CellEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEnter
        Try
            DataGridView1.CurrentRow.Selected = True
        Catch ex As Exception
        End Try
    End Sub
    Private Sub DataGridView1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridView1.DoubleClick
        entakhab()
    End Sub
    ''' <summary>
    ''' Right jumps to TextBox4 and Left to TextBox1, the two ends of the filter-box chain. Enter
    ''' selects the row. No key is handled on an empty grid.
    ''' </summary>
    Private Sub DataGridView1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyDown
        If DataGridView1.RowCount > 0 Then
            If e.KeyCode = Keys.Right Then
                DataGridView1.CurrentRow.Selected = False
                Me.ActiveControl = TextBox4
            End If
            If e.KeyCode = Keys.Left Then
                DataGridView1.CurrentRow.Selected = True
                Me.ActiveControl = TextBox1
            End If
            If e.KeyCode = Keys.Enter Then
                entakhab()
            End If
        End If
    End Sub
    Private Sub TextBox1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyDown
        ' Enter moves to the grid's first row only if rows exist. Left steps along the chain
        ' TextBox1→2→3→4, and Right steps back.
        If e.KeyCode = Keys.Enter And DataGridView1.Rows.Count > 0 Then
            Me.ActiveControl = DataGridView1
            DataGridView1.CurrentCell = DataGridView1.Rows(0).Cells(0)
        End If
        If e.KeyCode = Keys.Left Then
            TextBox2.Focus()
        End If
    End Sub
    Private Sub TextBox2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox2.KeyDown
        If e.KeyCode = Keys.Enter And DataGridView1.Rows.Count > 0 Then
            Me.ActiveControl = DataGridView1
            DataGridView1.CurrentCell = DataGridView1.Rows(0).Cells(0)
        End If
        If e.KeyCode = Keys.Left Then
            TextBox3.Focus()
        End If
        If e.KeyCode = Keys.Right Then
            TextBox1.Focus()
        End If
    End Sub
    Private Sub TextBox3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox3.KeyDown
        If e.KeyCode = Keys.Enter And DataGridView1.Rows.Count > 0 Then
            Me.ActiveControl = DataGridView1
            DataGridView1.CurrentCell = DataGridView1.Rows(0).Cells(0)
        End If
        If e.KeyCode = Keys.Left Then
            TextBox4.Focus()
        End If
        If e.KeyCode = Keys.Right Then
            TextBox2.Focus()
        End If
    End Sub
    Private Sub TextBox4_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox4.KeyDown
        If e.KeyCode = Keys.Enter And DataGridView1.Rows.Count > 0 Then
            Me.ActiveControl = DataGridView1
            DataGridView1.CurrentCell = DataGridView1.Rows(0).Cells(0)
        End If
        If e.KeyCode = Keys.Right Then
            TextBox3.Focus()
        End If
    End Sub
    Private Sub entakhab()
        ' Nothing is chosen and the form stays open when the grid is empty.
        If DataGridView1.Rows.Count < 1 Then : Exit Sub
        End If
        ' Fills the warehouse form's current row. Cell 3 gets sh_amval, 4 code_k, 5 name2, 10
        ' vahad, 11 a fixed 1, 12 and 13 both get mab_v, 20 code_g, 14 code_g_k and 15 code_m_k.
        ' It then calls sabt2. Cells 14/15 later narrow db_show.
        If Form_Havale_Anbar_riyali_amval.Visible = True Then
            Form_Havale_Anbar_riyali_amval.DataGridView1.CurrentRow.Cells(3).Value = Val(DataGridView1.CurrentRow.Cells(0).Value.ToString)
            Form_Havale_Anbar_riyali_amval.DataGridView1.CurrentRow.Cells(4).Value = Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString)
            Form_Havale_Anbar_riyali_amval.DataGridView1.CurrentRow.Cells(5).Value = Trim(DataGridView1.CurrentRow.Cells(2).Value.ToString)
            Form_Havale_Anbar_riyali_amval.DataGridView1.CurrentRow.Cells(10).Value = Trim(DataGridView1.CurrentRow.Cells(7).Value.ToString)
            Form_Havale_Anbar_riyali_amval.DataGridView1.CurrentRow.Cells(11).Value = 1
            Form_Havale_Anbar_riyali_amval.DataGridView1.CurrentRow.Cells(12).Value = Val(DataGridView1.CurrentRow.Cells(6).Value.ToString)
            Form_Havale_Anbar_riyali_amval.DataGridView1.CurrentRow.Cells(13).Value = Val(DataGridView1.CurrentRow.Cells(6).Value.ToString)
            Form_Havale_Anbar_riyali_amval.DataGridView1.CurrentRow.Cells(20).Value = Val(DataGridView1.CurrentRow.Cells(3).Value.ToString)
            Form_Havale_Anbar_riyali_amval.DataGridView1.CurrentRow.Cells(14).Value = Val(DataGridView1.CurrentRow.Cells(4).Value.ToString)
            Form_Havale_Anbar_riyali_amval.DataGridView1.CurrentRow.Cells(15).Value = Val(DataGridView1.CurrentRow.Cells(5).Value.ToString)
            Form_Havale_Anbar_riyali_amval.sabt2()
        End If
        ' Passes sh_amval, code_k and name2 to t1–t3 and sets code_g_k/code_m_k. CInt(Val(...))
        ' yields 0 for blank cells.
        If Form_forosh_amval.Visible = True Then
            Form_forosh_amval.t1.Text = Val(DataGridView1.CurrentRow.Cells(0).Value.ToString)
            Form_forosh_amval.t2.Text = Val(DataGridView1.CurrentRow.Cells(1).Value.ToString)
            Form_forosh_amval.t3.Text = Trim(DataGridView1.CurrentRow.Cells(2).Value.ToString)
            Form_forosh_amval.code_g_k = CInt(Val(DataGridView1.CurrentRow.Cells(4).Value.ToString))
            Form_forosh_amval.code_m_k = CInt(Val(DataGridView1.CurrentRow.Cells(5).Value.ToString))
        End If
        ' Closes after a non-empty choice whether or not either caller form was visible.
        Me.Close()
    End Sub

End Class
