''' <summary>
''' Lets the user pick one item from a searchable grid and write it into the current row of
''' Form_entegal_amval's grid. db_show builds one SQL query from three unioned sources and binds the
''' result to DataGridView1. The query's date, code and transfer Id come from Form_entegal_amval's
''' text boxes. Three search boxes on this form fill the s1–s9 filter fragments, and every change
''' re-runs db_show. Double-click or Enter on a row calls entakhab, which copies the row across,
''' calls Form_entegal_amval.sabt2 and closes this form.
''' </summary>
Public Class Form_entakhab_amval_entagal
    ''' <summary>
    ''' Public extra condition. It is appended unchanged after each branch's filters, but only in
    ''' the query used when sabt_asnad has a matching row; the other query ignores it.
    ''' </summary>
    Public shartamval As String = ""
    ''' <summary>
    ''' Search fragments, one per box per union branch: s1, s4 and s7 come from TextBox1, s2, s5 and
    ''' s8 from TextBox2, and s3, s6 and s9 from TextBox3. s1–s3 go into the first branch, s4–s6
    ''' into the second and s7–s9 into the third.
    ''' </summary>
    Dim s1, s2, s3, s4, s5, s6, s7, s8, s9 As String

    ''' <summary>
    ''' Shared by the two numeric search boxes: any key other than a digit or backspace is replaced,
    ''' so typed input reaching Val in the TextChanged handlers is digits only.
    ''' </summary>
    Private Sub TextBox1_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress, TextBox2.KeyPress
        If Not IsNumeric(e.KeyChar) And Not e.KeyChar = vbBack Then e.KeyChar = ""
    End Sub
    ''' <summary>
    ''' Rebuilds and rebinds the list. The outer If chooses between two query forms, and both return
    ''' seven columns ordered by sh_amval.
    ''' </summary>
    Private Sub db_show()
        Dim dt1, dtazr As New DataTable
        ' Only the row count of this lookup matters: any sabt_asnad row with VabasteShAmval='1'
        ' selects the first query form below.
        dtazr = objDbfunctions.FunQry("SELECT VabasteShAmval FROM   sabt_asnad  where VabasteShAmval='1' ", ClsFunction.DataType.DataTable)
        Dim s_salmali As String = ""
     
        ' When NoeMali is 3, every subquery is also limited to salmali values found in sal_mali
        ' for Classfrm.code_dy. Otherwise s_salmali is empty and adds nothing.
        If Fensaro.set_narmafzar.NoeMali = 3 Then
            s_salmali = "  and  salmali in(select code from  sal_mali where  code_dy='" & Classfrm.code_dy & "')   "
        End If

        If dtazr.Rows.Count > 0 Then

            ' Branches: havale_a rows with noe='b', rows from mojode_aval_dore_amval_vahedha_show,
            ' and rows of entagal_amval_showa whose CodeMMagsad is the selected code. Each branch
            ' keeps date up to Form_entegal_amval.TextBox2, with quotes doubled, and the code
            ' Val(TextBox6). It drops numbers already in forosh_amval or the transfer table,
            ' correlated on the code_k_k/code_m_k pair. The third branch excludes the transfer
            ' whose Id is Val(TextBox1) and keeps only the highest Id not above it for each
            ' IdAmval.
            dt1 = objDbfunctions.FunQry("  SELECT sh_amval, code_h_k, name_k, code_k_k, code_m_k, mab_v, vahad" & _
                "  FROM havale_a  where sh_amval>'0'  " & s_salmali & "  and  date<='" & Replace(Trim(Form_entegal_amval.TextBox2.Text), "'", "''") & _
                "' and  code_m_m='" & Val(Form_entegal_amval.TextBox6.Text) & "' " & s_salmali & _
                "  and  noe='b' and sh_amval not in (select sh_amval from forosh_amval where havale_a.code_k_k=code_g_k and havale_a.code_m_k=code_m_k  " & s_salmali & _
                "  ) and sh_amval  not in (select IdAmval from entagal_amval_showa  where havale_a.code_k_k=code_k_k and havale_a.code_m_k=code_m_k   " & s_salmali & _
                "  ) " & s1 & s2 & s3 & shartamval & "  union  SELECT  sh_amval, code_k, name_k, code_k_g, code_k_k, mablag_v, '' AS Expr1 " & _
                " FROM mojode_aval_dore_amval_vahedha_show  where sh_amval>'0'  " & s_salmali & "  and  date<='" & Replace(Trim(Form_entegal_amval.TextBox2.Text), "'", "''") & "' and    code_m_m='" & Val(Form_entegal_amval.TextBox6.Text) & _
                "' and  sh_amval not in (select sh_amval from forosh_amval where mojode_aval_dore_amval_vahedha_show.code_k_g=code_g_k and mojode_aval_dore_amval_vahedha_show.code_k_k=code_m_k  " & s_salmali & _
                " ) and  sh_amval not in (select IdAmval from entagal_amval_showa   where mojode_aval_dore_amval_vahedha_show.code_k_g=code_k_k and mojode_aval_dore_amval_vahedha_show.code_k_k=code_m_k  " & s_salmali & "  )  " & _
                "" & s4 & s5 & s6 & shartamval & " union  SELECT  IdAmval, code_h_k, name_k, code_k_k, code_m_k, mab_v, '' AS Expr1 " & _
                " FROM entagal_amval_showa  as a where IdAmval>'0'  " & s_salmali & "  and   Date<='" & Replace(Trim(Form_entegal_amval.TextBox2.Text), "'", "''") & "' and  CodeMMagsad='" & Val(Form_entegal_amval.TextBox6.Text) & _
                "' and  IdAmval not in (select IdAmval from entagal_amval_showa where Id='" & Val(Form_entegal_amval.TextBox1.Text) & "'  and a.code_k_k=code_k_k and a.code_m_k=code_m_k  " & s_salmali & "   )  and  IdAmval not in (select sh_amval from forosh_amval " & _
                " where a.code_k_k=code_g_k and a.code_m_k=code_m_k)  and Id in (select max(Id) from entagal_amval_showa as b  where Id<='" & Val(Form_entegal_amval.TextBox1.Text) & "'  " & s_salmali & "  and  a.IdAmval=b.IdAmval   and  a.code_k_k=code_k_k and a.code_m_k=code_m_k) " & s7 & s8 & s9 & shartamval & "    order by sh_amval", ClsFunction.DataType.DataTable)
        Else
            ' Same three branches, but the exclusion subqueries use "where 1=1" with no pair
            ' correlation, so a number found anywhere is dropped. It reads entagal_amval_show
            ' instead and leaves out shartamval.
            dt1 = objDbfunctions.FunQry("  SELECT sh_amval, code_h_k, name_k, code_k_k, code_m_k, mab_v, vahad" & _
                 "  FROM havale_a  where sh_amval>'0'  " & s_salmali & "  and  date<='" & Replace(Trim(Form_entegal_amval.TextBox2.Text), "'", "''") & _
                 "' and  code_m_m='" & Val(Form_entegal_amval.TextBox6.Text) & "' and  noe='b' and sh_amval not in (select sh_amval from forosh_amval " & _
                 " where  1=1 " & s_salmali & " ) and sh_amval  not in (select IdAmval from entagal_amval_show  where  1=1 " & s_salmali & _
                 "   ) " & s1 & s2 & s3 & "  union  SELECT  sh_amval, code_k, name_k, code_k_g, code_k_k, mablag_v, '' AS Expr1 " & _
                 " FROM mojode_aval_dore_amval_vahedha_show  where sh_amval>'0'  " & s_salmali & "  and  date<='" & Replace(Trim(Form_entegal_amval.TextBox2.Text), "'", "''") & _
                 "' and    code_m_m='" & Val(Form_entegal_amval.TextBox6.Text) & "' and  sh_amval not in (select sh_amval from forosh_amval  " & _
                 " where  1=1 " & s_salmali & " ) and  sh_amval not in (select IdAmval from entagal_amval_show  " & _
                 " where  1=1 " & s_salmali & "  )  " & s4 & s5 & s6 & " union  SELECT  IdAmval, code_h_k, name_k, code_k_k, code_m_k, " & _
                 "mab_v, '' AS Expr1  FROM entagal_amval_show  as a where IdAmval>'0'  " & s_salmali & "  and   Date<='" & Replace(Trim(Form_entegal_amval.TextBox2.Text), "'", "''") & _
                 "' and  CodeMMagsad='" & Val(Form_entegal_amval.TextBox6.Text) & "' and  IdAmval not in (select IdAmval from entagal_amval_show where Id='" & Val(Form_entegal_amval.TextBox1.Text) & "'  " & s_salmali & _
                 "  )  and  IdAmval not in (select sh_amval from forosh_amval  " & _
                 " where  1=1 " & s_salmali & "  )  and Id in (select max(Id) from entagal_amval_show as b " & _
                 " where Id<='" & Val(Form_entegal_amval.TextBox1.Text) & "' and  a.IdAmval=b.IdAmval  " & s_salmali & _
                 "  ) " & s7 & s8 & s9 & "    order by sh_amval", ClsFunction.DataType.DataTable)
        End If

        ' Unbinding first and turning off AutoGenerateColumns keeps the designer columns, which
        ' are then bound by position. The union takes column names from its first SELECT, so
        ' column 6 binds to vahad and shows '' for rows from the other two branches.
        DataGridView1.DataSource = Nothing
        DataGridView1.AutoGenerateColumns = False
        DataGridView1.DataSource = dt1
        ' entakhab reads cells 0–5 by these positions, so reordering the mapping changes what gets
        ' copied back.
        DataGridView1.Columns(0).DataPropertyName = "sh_amval"
        DataGridView1.Columns(1).DataPropertyName = "code_h_k"
        DataGridView1.Columns(2).DataPropertyName = "name_k"
        DataGridView1.Columns(3).DataPropertyName = "code_k_k"
        DataGridView1.Columns(4).DataPropertyName = "code_m_k"
        DataGridView1.Columns(5).DataPropertyName = "mab_v"
        DataGridView1.Columns(6).DataPropertyName = "vahad"


        ' On an empty result Rows(0) throws; the exception is swallowed and the grid is left
        ' without a current cell.
        Try
            DataGridView1.CurrentCell = DataGridView1.Rows(0).Cells(0)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub Form_entakhab_amval_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        If e.KeyCode = Keys.Escape Then Me.Close()

    End Sub

    ''' <summary>
    ''' Runs each time the form is shown. It applies the alternating row colour, clears the three
    ''' search boxes and empties all nine fragments before the first query.
    ''' </summary>
    Private Sub Form_entakhab_amval_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Dim dgv As New DataGridViewCellStyle
        dgv.Alignment = DataGridViewContentAlignment.BottomRight

        Dim dgvStyle2 As New DataGridViewCellStyle()
        dgvStyle2.BackColor = Color.WhiteSmoke
        DataGridView1.AlternatingRowsDefaultCellStyle = dgvStyle2

        Dim style As New DataGridViewCellStyle()
        style.Format = "c"
        style.Alignment = DataGridViewContentAlignment.MiddleRight

        TextBox1.Clear()
        TextBox2.Clear()
        TextBox3.Clear()
        ' The fragments are reset directly, so the first db_show runs unfiltered even if a box was
        ' already empty and raised no TextChanged.
        s1 = ""
        s2 = ""
        s3 = ""

        s4 = ""
        s5 = ""
        s6 = ""

        s7 = ""
        s8 = ""
        s9 = ""


        db_show()
        Me.ActiveControl = DataGridView1
    End Sub

    ''' <summary>
    ''' Each keystroke re-queries. For example, "0012" gives Val 12 and the filter like '%12%', so
    ''' leading zeros are dropped. The third branch filters IdAmval because that is its number
    ''' column.
    ''' </summary>
    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        If TextBox1.Text <> "" Then
            s1 = " and sh_amval like '%" & Val(TextBox1.Text) & "%'   "
            s4 = " and sh_amval like '%" & Val(TextBox1.Text) & "%'   "
            s7 = " and IdAmval like '%" & Val(TextBox1.Text) & "%'   "
        Else
            s4 = ""

            s7 = ""
            s1 = ""
        End If
        db_show()
    End Sub

    ''' <summary>
    ''' The second branch's source names this column code_k rather than code_h_k, so s5 uses a
    ''' different column from s2 and s8.
    ''' </summary>
    Private Sub TextBox2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox2.TextChanged
        If TextBox2.Text <> "" Then
            s2 = " and code_h_k like '%" & Val(TextBox2.Text) & "%'   "
            s5 = " and code_k like '%" & Val(TextBox2.Text) & "%'   "
            s8 = " and code_h_k like '%" & Val(TextBox2.Text) & "%'   "
        Else
            s2 = ""
            s5 = ""
            s8 = ""
        End If
        db_show()
    End Sub

    ''' <summary>
    ''' The name text is trimmed and its quotes doubled, then passed through
    ''' ClsFunction.toPersianSQL. The same fragment is used for all three branches.
    ''' </summary>
    Private Sub TextBox3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox3.TextChanged
        If TextBox3.Text <> "" Then
            s3 = " and " & ClsFunction.toPersianSQL(" name_k like '%" & Replace(Trim(TextBox3.Text), "'", "''") & "%'   ")
            s6 = " and " & ClsFunction.toPersianSQL(" name_k like '%" & Replace(Trim(TextBox3.Text), "'", "''") & "%'   ")
            s9 = " and " & ClsFunction.toPersianSQL(" name_k like '%" & Replace(Trim(TextBox3.Text), "'", "''") & "%'   ")
        Else
            s3 = ""
            s6 = ""
            s9 = ""
        End If
        db_show()
    End Sub

    ''' <summary>
    ''' Entering one box clears the other two, so only one filter is active at a time. If they held
    ''' text, clearing raises their TextChanged, which empties their fragments and re-queries.
    ''' </summary>
    Private Sub TextBox1_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.Enter
        TextBox2.Clear()
        TextBox3.Clear()
    End Sub

    Private Sub TextBox2_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox2.Enter
        TextBox1.Clear()
        TextBox3.Clear()
    End Sub

    Private Sub TextBox3_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox3.Enter
        TextBox2.Clear()
        TextBox1.Clear()
    End Sub

    ''' <summary>
    ''' Selects the whole row under the current cell; the Try covers the case where CurrentRow is
    ''' Nothing.
    ''' </summary>
    Private Sub DataGridView1_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEnter
        Try
            DataGridView1.CurrentRow.Selected = True
        Catch ex As Exception

        End Try

    End Sub

    Private Sub DataGridView1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridView1.DoubleClick
        entakhab()
    End Sub

    ''' <summary>
    ''' Only acts when rows exist: Left returns focus to TextBox1 with the row still selected, and
    ''' Enter picks the current row.
    ''' </summary>
    Private Sub DataGridView1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyDown
        If DataGridView1.RowCount > 0 Then
            If e.KeyCode = Keys.Left Then
                DataGridView1.CurrentRow.Selected = True
                Me.ActiveControl = TextBox1
            End If
            If e.KeyCode = Keys.Enter Then
                entakhab()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Enter jumps to the first grid row when there is one. The arrow keys step between the boxes:
    ''' Left goes from 1 to 2 to 3, and Right goes back from 3 to 2 to 1.
    ''' </summary>
    Private Sub TextBox1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyDown
        If e.KeyCode = Keys.Enter And DataGridView1.Rows.Count > 0 Then
            Me.ActiveControl = DataGridView1
            DataGridView1.CurrentCell = DataGridView1.Rows(0).Cells(0)
        End If
        If e.KeyCode = Keys.Left Then TextBox2.Focus()
    End Sub

    Private Sub TextBox2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox2.KeyDown
        If e.KeyCode = Keys.Enter And DataGridView1.Rows.Count > 0 Then
            Me.ActiveControl = DataGridView1
            DataGridView1.CurrentCell = DataGridView1.Rows(0).Cells(0)
        End If
        If e.KeyCode = Keys.Left Then TextBox3.Focus()
        If e.KeyCode = Keys.Right Then TextBox1.Focus()

    End Sub
    
    Private Sub TextBox3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox3.KeyDown
        If e.KeyCode = Keys.Enter And DataGridView1.Rows.Count > 0 Then
            Me.ActiveControl = DataGridView1
            DataGridView1.CurrentCell = DataGridView1.Rows(0).Cells(0)
        End If
        If e.KeyCode = Keys.Right Then TextBox2.Focus()

    End Sub
    ''' <summary>
    ''' With no rows it returns without closing. Otherwise it copies the current row only if
    ''' Form_entegal_amval is visible, and it needs that form's grid to have a current row. Target
    ''' cells: 1 gets Val of the number, 2 the trimmed code_h_k, 3 the trimmed name, 6 gets 1, 7 and
    ''' 8 both get Val(mab_v), 9 gets Val(code_k_k) and 10 gets Val(code_m_k).
    ''' </summary>
    Private Sub entakhab()
        If DataGridView1.Rows.Count < 1 Then Exit Sub
        If Form_entegal_amval.Visible = True Then
            Form_entegal_amval.DataGridView1.CurrentRow.Cells(1).Value = Val(DataGridView1.CurrentRow.Cells(0).Value.ToString)
            Form_entegal_amval.DataGridView1.CurrentRow.Cells(2).Value = Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString)
            Form_entegal_amval.DataGridView1.CurrentRow.Cells(3).Value = Trim(DataGridView1.CurrentRow.Cells(2).Value.ToString)
            Form_entegal_amval.DataGridView1.CurrentRow.Cells(6).Value = 1
            Form_entegal_amval.DataGridView1.CurrentRow.Cells(7).Value = Val(DataGridView1.CurrentRow.Cells(5).Value.ToString)
            Form_entegal_amval.DataGridView1.CurrentRow.Cells(8).Value = Val(DataGridView1.CurrentRow.Cells(5).Value.ToString)
            Form_entegal_amval.DataGridView1.CurrentRow.Cells(9).Value = Val(DataGridView1.CurrentRow.Cells(3).Value.ToString)
            Form_entegal_amval.DataGridView1.CurrentRow.Cells(10).Value = Val(DataGridView1.CurrentRow.Cells(4).Value.ToString)
            ' Called only after all cells are filled, so sabt2 sees the complete row. This form
            ' closes whether or not the copy ran.
            Form_entegal_amval.sabt2()
        End If
        Me.Close()
    End Sub
End Class
