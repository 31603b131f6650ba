' Shows a pick list of cities with dial prefix, province and country, narrowed as the user types a
' name or a prefix, and hands the chosen row's values to the calling form. dg_show re-runs the
' query with the filter fragment held in s1 and rebinds the grid. The two text boxes each rebuild
' s1, and entering one clears the other, so at most one filter is active. Enter, F12, double-click
' or the toolbar button all call selection, which routes values by the caller-set frm_name and
' closes the form.
Imports calriro

Public Class Frm_liste_shahrha
    Dim dt As New DataTable
    ''' <summary>
    ''' Extra SQL condition starting with " and ", appended to the WHERE clause by dg_show; an empty
    ''' string means the list is unfiltered.
    ''' </summary>
    Dim s1 As String = ""
    ''' <summary>
    ''' Set by the caller before showing the form. selection compares it to fixed names, so a value
    ''' matching none of them leaves the form open and changes nothing.
    ''' </summary>
    Public frm_name As String
   

    ''' <summary>
    ''' If unbinding throws, the method returns without re-querying, so the grid keeps its old rows.
    ''' </summary>
    Sub dg_show()
        Try
            DataGridView1.DataSource = Nothing
        Catch ex As Exception
            Exit Sub
        End Try
        ' Rows missing any of the three codes are excluded, so every listed city has a country,
        ' province and city code.
        dt = objDbfunctions.FunQry("SELECT name_shahr,pish_shomare_shahr,name_ostan,name_keshvar,code_keshvar,code_ostan,code_shahr from p_shahr_show where code_keshvar is not null and code_ostan is not null and code_shahr is not null " & s1 & " order by code_keshvar,code_ostan,code_shahr ", ClsFunction.DataType.DataTable)
        ' Designer columns are used and mapped by index. Columns 0 to 6 must exist in this order,
        ' because selection reads cells by the same indices.
        DataGridView1.AutoGenerateColumns = False
        DataGridView1.DataSource = dt
        DataGridView1.Columns(0).DataPropertyName = "name_shahr"
        DataGridView1.Columns(1).DataPropertyName = "pish_shomare_shahr"
        DataGridView1.Columns(2).DataPropertyName = "name_ostan"
        DataGridView1.Columns(3).DataPropertyName = "name_keshvar"
        DataGridView1.Columns(4).DataPropertyName = "code_keshvar"
        DataGridView1.Columns(5).DataPropertyName = "code_ostan"
        DataGridView1.Columns(6).DataPropertyName = "code_shahr"
        ' No cell is current after a refresh, so no row counts as selected until the user moves
        ' into the grid.
        Try
            DataGridView1.CurrentCell = Nothing
        Catch ex As Exception
        End Try
    End Sub
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Me.Close()
    End Sub
    Private Sub Form_liste_shahrha_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' F10 is marked handled and does nothing else, while F12 confirms the current row.
        If e.KeyCode = Keys.F10 Then
            e.Handled = True
        End If
        If e.KeyCode = Keys.F12 Then
            selection()
        End If
    End Sub
    ''' <summary>
    ''' Attached to Load despite its name. The Try covers an empty result, where Rows(0) does not
    ''' exist.
    ''' </summary>
    Private Sub Form_liste_shahrha_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        dg_show()
        Me.ActiveControl = DataGridView1
        Try
            DataGridView1.CurrentCell = DataGridView1.Rows(0).Cells(1)
        Catch ex As Exception
        End Try
        s1 = ""
            Dim DataGridViewCellStyle1 As New DataGridViewCellStyle()
            DataGridViewCellStyle1.BackColor = Color.WhiteSmoke
        DataGridView1.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
    End Sub

    Private Sub DataGridView1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        selection()
    End Sub
    Private Sub TextBox1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyDown
        ' Enter moves to the first row and selects it, so a second Enter in the grid confirms it
        ' through DataGridView1_KeyDown.
        If e.KeyCode = Keys.Enter Then
            Try
                DataGridView1.CurrentCell = Nothing
            Catch ex As Exception
            End Try
            Me.ActiveControl = DataGridView1
            Try

                DataGridView1.CurrentCell = DataGridView1.Rows(0).Cells(0)
                DataGridView1.Rows(0).Selected = True
            Catch ex As Exception
            End Try
        End If
        If e.KeyCode = Keys.Left Then
            TextBox2.Focus()
        End If
    End Sub
    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        ' Quotes are doubled before the text is embedded. For example, typing "Ab'c" yields the
        ' condition name_shahr like N'%Ab''c%', passed through ClsFunction.toPersianSQL. Every
        ' keystroke re-queries the database.
        If Trim(TextBox1.Text) <> "" Then
            s1 = " and  " & ClsFunction.toPersianSQL(" name_shahr like N'%" & Replace(Trim(TextBox1.Text), "'", "''") & "%' ")
        Else
            s1 = ""
        End If
        dg_show()
    End Sub

    Private Sub selection()
        ' A selected row is required. Since dg_show and DataGridView1_Sorted clear the selection,
        ' the user must first land on a row, for example with Enter from a text box.
        If DataGridView1.SelectedRows.Count = 0 Then Exit Sub
        ' Any exception, such as a null cell value, is swallowed and the form stays open. This Try
        ' covers two caller branches, and each later branch has its own.
        Try
            If frm_name = "Form_AddressAll" Then
                ' Only this caller receives text values. Cell 3, the country name, is not copied
                ' to any caller.
                set_data.name_shahr = Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString)
                set_data.pish_shomare_shahr = Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString)
                set_data.name_ostan = Trim(DataGridView1.CurrentRow.Cells(2).Value.ToString)
                set_data.code_keshvar = Trim(DataGridView1.CurrentRow.Cells(4).Value.ToString)
                set_data.code_ostan = Trim(DataGridView1.CurrentRow.Cells(5).Value.ToString)
                set_data.code_shahr = Trim(DataGridView1.CurrentRow.Cells(6).Value.ToString)
                Me.Close()
            End If
            If frm_name = "Form_etelate_persnel_sodor" Then
                C_Frm_Etlate_persnel12.TextBox5.Text = Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString)
                ' Val turns the code text into a number and yields 0 for non-numeric text.
                C_Frm_Etlate_persnel12.code_keshvar_sodor = Val(DataGridView1.CurrentRow.Cells(4).Value.ToString)
                C_Frm_Etlate_persnel12.code_ostan_sodor = Val(DataGridView1.CurrentRow.Cells(5).Value.ToString)
                C_Frm_Etlate_persnel12.code_shahr_sodor = Val(DataGridView1.CurrentRow.Cells(6).Value.ToString)
                Me.Close()
            End If
        Catch ex As Exception

        End Try
        Try
            If frm_name = "Form_etelate_persnel_tavalod" Then
                C_Frm_Etlate_persnel12.TextBox6.Text = Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString)
                C_Frm_Etlate_persnel12.code_keshvar_tavalod = Val(DataGridView1.CurrentRow.Cells(4).Value.ToString)
                C_Frm_Etlate_persnel12.code_ostan_tavalod = Val(DataGridView1.CurrentRow.Cells(5).Value.ToString)
                C_Frm_Etlate_persnel12.code_shahr_tavalod = Val(DataGridView1.CurrentRow.Cells(6).Value.ToString)
                Me.Close()
            End If
        Catch ex As Exception

        End Try
        Try
            ' All three codes are assigned before HezineSafar is called on that form, so it runs
            ' with the newly chosen city.
            If frm_name = "F_Frm_Ev_AhkamMaMoriyat" Then
                F_Frm_Ev_AhkamMaMoriyat.t9.Text = Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString)
                F_Frm_Ev_AhkamMaMoriyat.code_keshvar = Val(DataGridView1.CurrentRow.Cells(4).Value.ToString)
                F_Frm_Ev_AhkamMaMoriyat.code_ostan = Val(DataGridView1.CurrentRow.Cells(5).Value.ToString)
                F_Frm_Ev_AhkamMaMoriyat.code_shahr = Val(DataGridView1.CurrentRow.Cells(6).Value.ToString)
                F_Frm_Ev_AhkamMaMoriyat.HezineSafar()
                Me.Close()
            End If
        Catch ex As Exception

        End Try
        Try
            ' The filter callers receive only the city name, with no codes.
            If frm_name = "form_ep_filter_1" Then
                C_Frm_Ep_Filtera.TextBox9.Text = Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString)
                Me.Close()
            End If
        Catch ex As Exception

        End Try
        Try
            If frm_name = "form_ep_filter_2" Then
                C_Frm_Ep_Filtera.TextBox10.Text = Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString)
                Me.Close()
            End If
        Catch ex As Exception

        End Try
        Try
            If frm_name = "form_ep_adres" Then
                C_Frm_Ep_Adres1.TextBox5.Text = Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString)
                C_Frm_Ep_Adres1.code_keshvar = Val(DataGridView1.CurrentRow.Cells(4).Value.ToString)
                C_Frm_Ep_Adres1.code_ostan = Val(DataGridView1.CurrentRow.Cells(5).Value.ToString)
                C_Frm_Ep_Adres1.code_shahr = Val(DataGridView1.CurrentRow.Cells(6).Value.ToString)
                ' This caller also receives the dial prefix from cell 1.
                C_Frm_Ep_Adres1.TextBox6.Text = Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString)

                Me.Close()
            End If
        Catch ex As Exception

        End Try
        Try
            If frm_name = "form_ep_tahsilat" Then
                C_Frm_Ep_tahsilat.TextboxX_chekadAll1.Text = Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString)
                C_Frm_Ep_tahsilat.code_keshvar = Val(DataGridView1.CurrentRow.Cells(4).Value.ToString)
                C_Frm_Ep_tahsilat.code_ostan = Val(DataGridView1.CurrentRow.Cells(5).Value.ToString)
                C_Frm_Ep_tahsilat.code_shahr = Val(DataGridView1.CurrentRow.Cells(6).Value.ToString)
                Me.Close()
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub DataGridView1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyDown
        ' Enter in the grid confirms the current row.
        If e.KeyCode = Keys.Enter Then
            selection()
        End If
    End Sub

    Private Sub DataGridView1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyUp
        ' On KeyUp, Right arrow drops the selection and returns to the name box, mirroring Left
        ' arrow in TextBox1, which jumps to TextBox2.
        If e.KeyCode = Keys.Right Then
            Try
                DataGridView1.CurrentRow.Selected = False
                DataGridView1.CurrentCell = Nothing
            Catch ex As Exception
            End Try
            TextBox1.Focus()
        End If
    End Sub


    Private Sub TextBox2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox2.KeyDown
        ' Same Enter behavior as TextBox1: focus jumps to the first row and selects it.
        If e.KeyCode = Keys.Enter Then
            Try
                DataGridView1.CurrentCell = Nothing
            Catch ex As Exception
            End Try
            Me.ActiveControl = DataGridView1
            Try
                DataGridView1.CurrentCell = DataGridView1.Rows(0).Cells(0)
                DataGridView1.Rows(0).Selected = True
            Catch ex As Exception
            End Try
        End If
        If e.KeyCode = Keys.Right Then
            TextBox1.Focus()
        End If
    End Sub
    Private Sub TextBox2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox2.TextChanged
        If Trim(TextBox2.Text) <> "" Then
            ' Unlike the name filter, this condition is not passed through
            ' ClsFunction.toPersianSQL and goes into the query as typed, with quotes doubled.
            s1 = " and pish_shomare_shahr like N'%" & Replace(Trim(TextBox2.Text), "'", "''") & "%' "

        Else
            s1 = ""
        End If
        dg_show()
    End Sub
    ''' <summary>
    ''' Clearing the other box fires its TextChanged when it held text, which resets s1 and
    ''' re-queries before the new filter is typed.
    ''' </summary>
    Private Sub TextBox2_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox2.Enter
        TextBox1.Clear()
    End Sub

    Private Sub TextBox1_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.Enter
        TextBox2.Clear()
    End Sub

    Private Sub DataGridView1_Sorted(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridView1.Sorted
        Try
            ' Sorting leaves the current row selected, so the selection is dropped and the user
            ' must choose a row explicitly before confirming.
            DataGridView1.CurrentRow.Selected = False
        Catch ex As Exception
        End Try
    End Sub

    Private Sub selectToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles selectToolStripButton.Click
        selection()
    End Sub

End Class
